' Collects slab formwork support inputs and runs an external calculation on them. When Calc is
' called, it validates the input and writes every input value, one per line and in a fixed order,
' to CAL_TLUNKOUZCJA.DAT in the CFG folder. It then runs JS.exe with argument 708 and writes a
' report only if JS.exe left CAL_XXXX.DAT behind. The combo box handlers fill in coefficient and
' load-factor fields and lock or unlock dependent inputs. Popups and dialogs pass values back
' through the shared gstrReturnVal, which is cleared before a dialog opens and applied only when
' it comes back non-empty.
Partial Public Class frmBJLunKouZCJA
    Inherits BaseForm

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses on the two SelectedIndexChanged handlers
    ''' below can bind to these editors.
    ''' </summary>
    Public WithEvents ComboBoxEdit18 As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents ComboBoxEdit17 As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Sets the module globals, loads the two diagrams, shows the wind option check box, and opens
    ''' the form as an MDI child of frmM.
    ''' </summary>
    Public Function ShowMe(Optional lngSign As Long = 1) As Boolean
        nGuiFanType = 1

        glngModSign = 1

        Call loadpic()
        Call setControl()

        Me.MdiParent = frmM
        Me.Show()
    End Function

    ''' <summary>
    ''' Runs UpdateData before validation so that the checks and the file writer work from the
    ''' current control contents.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)

        Dim strComName As String

        UpdateData(True, Me)
        gstrReturnVal = ""

        ' Nothing more is done here, because SlabCheckData has already shown a message for each
        ' rule that failed.
        If SlabCheckData() = False Then

        ElseIf gUpdateCheck("v6.0") = False Then
            frmMsg.ShowDialog()
        Else
            If SaveDataToFile() Then

                ' Deletes any old result file first, so that a CAL_XXXX.DAT found after the run
                ' can only have come from this run.
                If Not Dir$(getCFGPath() & "CAL_XXXX.DAT") = "" Then Kill((getCFGPath() & "CAL_XXXX.DAT"))

                strComName = app.Path & "\JS.exe" & " 708"
                ' Shell waits for JS.exe to finish, so the file's presence after it returns
                ' decides whether a report is written.
                Shell(strComName, AppWinStyle.MinimizedFocus, True)
                System.Threading.Thread.Sleep(500)

                If Not Dir$(getCFGPath() & "CAL_XXXX.DAT") = "" Then
                    ' With calType 1 and gblnTable set, only a notice is shown. Every other case
                    ' writes the report with code 59.
                    If calType = 1 Then
                        If gblnTable Then
                            MsgBox("该模块暂不提供表格式计算书功能。", MsgBoxStyle.Exclamation, "计算书")
                        Else
                            gclsOutPut.WriteBook((app.Path & "\bmp\"), (app.Path & "\"), 59, Me, "")
                        End If
                    Else
                        gclsOutPut.WriteBook((app.Path & "\bmp\"), (app.Path & "\"), 59, Me, "")
                    End If

                    ' The input file is deleted only if it exists. Windows file names ignore case,
                    ' so this is the same file that SaveDataToFile writes. The result file is
                    ' deleted unconditionally, because its existence was checked above.
                    If Not Dir$(getCFGPath() & "CAL_TLUNKOUZCJA.dat") = "" Then Kill((getCFGPath() & "CAL_TLUNKOUZCJA.dat"))

                    Kill((getCFGPath() & "CAL_XXXX.DAT"))
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Checks both rules instead of stopping at the first failure, so focus ends on the last
    ''' failing field. Example: days "1" and short side 6 with long side 4 gives two messages, focus
    ''' on FLWidthRatio, and False. Val of empty text is 0, so a blank day count also fails.
    ''' </summary>
    Private Function SlabCheckData() As Boolean

        Dim bolExit As Boolean
        bolExit = True

        If Val(FLDays.Text) < 2 Then
            MsgBox("每标准层施工天数至少为2天！")
            FLDays.Focus()
            bolExit = False
        End If

        If Val(FLWidthRatio.Text) > Val(FLLength.Text) Then
            MsgBox("计算楼板的短边长度不应大于长边长度！")
            FLWidthRatio.Focus()
            bolExit = False
        End If

        SlabCheckData = bolExit
    End Function

    ''' <summary>
    ''' Index 2 forces ComboBoxEdit18 to index 0 and disables it, while any other index re-enables
    ''' it. If that changes ComboBoxEdit18's index, its own handler also runs GetXisu_JSJ.
    ''' </summary>
    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ComboBoxEdit18.Enabled = True
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit18.SelectedIndex = 0
            ComboBoxEdit18.Enabled = False
        End If

        Call GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit18_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit18.SelectedIndexChanged
        Call GetXisu_JSJ()
    End Sub
    ''' <summary>
    ''' ComboBoxEdit17 picks the row and ComboBoxEdit18 index 0 picks the higher value. Example:
    ''' 17=1 and 18=1 gives "0.5". Index 2 always gives "1.0". With no selection in ComboBoxEdit17,
    ''' the text stays unchanged but the popup still closes.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit3.Text = "0.8"
                Else
                    PopupContainerEdit3.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit18.SelectedIndex = 0 Then
                    PopupContainerEdit3.Text = "0.9"
                Else
                    PopupContainerEdit3.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit3.Text = "1.0"
        End Select

        PopupContainerEdit3.ClosePopup()
    End Sub
    ''' <summary>
    ''' Only the position of each line tells the consumer what the value means. Inserting, removing
    ''' or reordering a line shifts every value after it. The result is False when the CFG path is
    ''' empty or any step raises an error.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo err_label

        Dim nFile As Integer
        Dim strCFGPath As String

        strCFGPath = getCFGPath()

        If strCFGPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        SaveDataToFile = True

        nFile = FreeFile()

        FileOpen(nFile, (strCFGPath & "CAL_TLUNKOUZCJA.DAT"), OpenMode.Output)

        PrintLine(nFile, "1")

        PrintLine(nFile, getdata(FindValue("BJLKZ顶托内托梁材料选择")))
        PrintLine(nFile, getdata(FindValue("BJLKZ次龙骨材料选择")))
        PrintLine(nFile, getdata(FindValue("BJLKZ次龙骨间隔距离")))

        ' FindValue returns -1 when the entry is absent. Writing "1" in its place keeps later
        ' lines at their expected positions.
        If FindValue("BJLKZ次龙骨计算方法") <> -1 Then
            PrintLine(nFile, getdata(FindValue("BJLKZ次龙骨计算方法")))
        Else
            PrintLine(nFile, "1")
        End If

        If FindValue("BJLKZ面板计算方法") <> -1 Then
            PrintLine(nFile, getdata(FindValue("BJLKZ面板计算方法")))
        Else
            PrintLine(nFile, "1")
        End If

        PrintLine(nFile, getdata(FindValue("BJLKZ横向间距与排距数值")))
        PrintLine(nFile, getdata(FindValue("BJLKZ立杆纵向间距数值")))
        PrintLine(nFile, getdata(FindValue("BJLKZ脚手架步距数值")))
        PrintLine(nFile, getdata(FindValue("BJLKZ脚手架顶层步距数值")))

        PrintLine(nFile, getdata(FindValue("BJLKZ扫地杆高度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ悬臂长度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ面板计算宽度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ脚手架搭设高度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ脚手架纵向宽度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ脚手架横向宽度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ顶部围栏高度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ立杆钢管直径")))
        PrintLine(nFile, getdata(FindValue("BJLKZ立杆钢管壁厚")))
        PrintLine(nFile, getdata(FindValue("BJLKZ水平杆钢管直径")))
        PrintLine(nFile, getdata(FindValue("BJLKZ水平杆钢管壁厚")))
        PrintLine(nFile, getdata(FindValue("BJLKZ立杆钢管材质")))
        PrintLine(nFile, getdata(FindValue("BJLKZ水平杆钢管材质")))
        PrintLine(nFile, getdata(FindValue("BJLKZ剪刀撑")))
        PrintLine(nFile, getdata(FindValue("BJLKZ模板自重")))
        PrintLine(nFile, getdata(FindValue("BJLKZ混凝土和钢筋自重")))
        PrintLine(nFile, getdata(FindValue("BJLKZ楼板现浇厚度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ施工均布荷载标准值")))
        PrintLine(nFile, getdata(FindValue("BJLKZ钢管强度折减系数")))
        PrintLine(nFile, getdata(FindValue("BJLKZ结构重要性系数")))
        ' These two lines are written as fixed values and are not taken from TDeadLoad or
        ' TLiveLoad.
        PrintLine(nFile, "1.3")
        PrintLine(nFile, "1.5")

        PrintLine(nFile, getdata(FindValue("BJLKZ是否计算风载")))


        ' When the wind flag entry is not found, three fixed wind values replace the three wind
        ' fields, so the line count stays the same.
        If FindValue("BJLKZ是否计算风载") = -1 Then
            PrintLine(nFile, "0.3")
            PrintLine(nFile, "0.24")
            PrintLine(nFile, "1.2")
        Else
            PrintLine(nFile, getdata(FindValue("BJLKZ基本风压")))
            PrintLine(nFile, getdata(FindValue("BJLKZ风荷载体型系数")))
            PrintLine(nFile, getdata(FindValue("BJLKZ风荷载高度变化系数")))
        End If

        PrintLine(nFile, getdata(FindValue("BJLKZ支架是否算地基")))
        PrintLine(nFile, getdata(FindValue("BJLKZ支架地基承载力标准值")))
        PrintLine(nFile, getdata(FindValue("BJLKZ支架基础底面面积")))
        PrintLine(nFile, getdata(FindValue("BJLKZ支架脚手架地基承载力调整系数")))
        PrintLine(nFile, getdata(FindValue("BJLKZ支架是否算楼板")))
        PrintLine(nFile, getdata(FindValue("BJLKZ钢筋级别")))
        PrintLine(nFile, getdata(FindValue("BJLKZ楼板的混凝土号")))

        PrintLine(nFile, getdata(FindValue("BJLKZ每标准层施工天数")))
        PrintLine(nFile, getdata(FindValue("BJLKZ每平方米楼板截面的钢筋面积")))
        PrintLine(nFile, getdata(FindValue("BJLKZ计算楼板的宽度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ计算楼板的厚度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ计算楼板的跨度")))

        PrintLine(nFile, getdata(FindValue("BJLKZ面板厚度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ面板剪切强度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ面板抗弯强度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ面板弹性模量")))

        PrintLine(nFile, getdata(FindValue("BJLKZ木方剪切强度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ木方抗弯强度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ木方弹性模量")))

        ' MainBeam and SecondBeam append their own lines to the open file, so they must stay
        ' between the timber values and the frame values.
        MainBeam(nFile)
        SecondBeam(nFile)

        PrintLine(nFile, getdata(FindValue("BJLKZ节点转动刚度")))
        PrintLine(nFile, getdata(FindValue("BJLKZ单元框架纵向跨数")))
        PrintLine(nFile, getdata(FindValue("BJLKZ单元框架横向跨数")))
        FileClose(nFile)

        Exit Function

' Any runtime error in the writer lands here. It shows the error text, returns False so that Calc
' skips JS.exe, and closes the file.
err_label:

        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")

        SaveDataToFile = False

        FileClose(nFile)
        Exit Function

    End Function

    ''' <summary>
    ''' Only the button with index 1 reacts, by opening frmHeZaiParam.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", MsgBoxStyle.OkOnly, "提示")
    End Sub
    ''' <summary>
    ''' gstrReturnVal is cleared before the modal table opens, so closing it without a choice leaves
    ''' ButtonEdit3 unchanged.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If Not gstrReturnVal = "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub

    ''' <summary>
    ''' Appends "bmp\" when app.path already ends in a backslash, otherwise "/bmp/". Image.FromFile
    ''' throws if a picture is missing, which stops ShowMe before the form is shown.
    ''' </summary>
    Private Sub loadpic()
        Dim strPath As String

        strPath = app.path
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If

        Me.PictureEdit1.Image = Image.FromFile(strPath & "SlabPK.bmp")
        Me.PictureEdit2.Image = Image.FromFile(strPath & "SlabLK.jpg")
    End Sub

    Private Sub setControl()

        Me.Wind_JSJ2.CheckEdit1.Visible = True

    End Sub
    ''' <summary>
    ''' Called through the BaseForm override once a selection elsewhere has set gstrReturnVal. An
    ''' empty value leaves the popup open and its text unchanged.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()

        If Not gstrReturnVal = "" Then
            PopupContainerEdit6.Text = gstrReturnVal
            PopupContainerEdit6.ClosePopup()
        End If

    End Sub
    Public Overrides Sub SecondBeamMatter()
        If Not gstrReturnVal = "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    ''' <summary>
    ''' Writes the report with code 808 directly, without validating or running JS.exe.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        gclsOutPut.WriteBook((app.Path & "\bmp\"), (app.Path & "\"), 808, Me, "")
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    ''' <summary>
    ''' Index 0 fixes the factors at 1.30 and 1.50, and index 1 at 1.20 and 1.40, both locked. Any
    ''' other index leaves the previous values editable.
    ''' </summary>
    Private Sub Combo_Load_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Load.SelectedIndexChanged

        Me.TDeadLoad.Enabled = True
        Me.TLiveLoad.Enabled = True

        If Me.Combo_Load.SelectedIndex = 0 Then
            Me.TDeadLoad.Text = "1.30"
            Me.TLiveLoad.Text = "1.50"
            Me.TDeadLoad.Enabled = False
            Me.TLiveLoad.Enabled = False
        ElseIf Me.Combo_Load.SelectedIndex = 1 Then
            Me.TDeadLoad.Text = "1.20"
            Me.TLiveLoad.Text = "1.40"
            Me.TDeadLoad.Enabled = False
            Me.TLiveLoad.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The two span-count fields can be edited only when IfSheer is at index 1.
    ''' </summary>
    Private Sub IfSheer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IfSheer.SelectedIndexChanged
        If Me.IfSheer.SelectedIndex = 1 Then
            Me.NKuaHX.Enabled = True
            Me.NKuaZX.Enabled = True
        Else
            Me.NKuaHX.Enabled = False
            Me.NKuaZX.Enabled = False
        End If
    End Sub
End Class
