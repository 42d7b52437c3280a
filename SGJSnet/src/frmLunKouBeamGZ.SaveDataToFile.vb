' Writes the beam formwork support inputs to a data file in a fixed line order, and keeps this
' form's controls and preview picture consistent with each other. SaveDataToFile reads each value
' through FindValue and getdata and writes one value per line. It hands two sections to MainBeam
' and SecondBeam using the same file number. The spacing dialog, the popup selectors and the table
' dialog pass their results back through the shared gstrReturnVal and gstrReturnVal1 globals,
' which the readers here clear after use. mstrParam and mstrDis keep the spacing mode text and the
' spacing list between calls, and most edits end in DrawWMFPic, which rebuilds the preview.
Option Explicit On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmLunKouBeamGZ
    Inherits BaseForm

    ''' <summary>
    ''' Returns True as soon as the CFG folder is found, before any writing starts; only a missing
    ''' folder or an error caught at LH returns False. Values are positional, so adding, removing or
    ''' reordering a PrintLine shifts every later value in CAL_TLKBEAMGZ.DAT by one line.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo LH

        Dim strCFGpath As String, mfilenum As Integer
        Dim mstrNum As String
        '给CAL_TLKBEAMGZ.DAT赋值
        strCFGpath = getCFGPath()
        ' With no CFG folder nothing is opened or written.
        If strCFGpath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        SaveDataToFile = True
        ' The same free file number is passed to MainBeam and SecondBeam, so their lines land in
        ' the middle of this file.
        mfilenum = FreeFile()
        FileOpen(mfilenum, strCFGpath & "CAL_TLKBEAMGZ.DAT", OpenMode.Output)

        PrintLine(mfilenum, "0")

        ' The support mode is stored offset by 7, e.g. 0 becomes 7 and 1 becomes 8. This matches
        ' the +7 code that DrawWMFPic and ButtonEdit7_ButtonClick derive from ComboBoxEdit2's
        ' index, and Val turns a non-numeric entry into 0, giving 7.
        PrintLine(mfilenum, Val(getdata(FindValue("LKBZ承重架支设方式"))) + 7)
        PrintLine(mfilenum, getdata(FindValue("LKBZ梁底承重立杆根数")))

        ' Both branches write the flag "1"; only the spacing list differs, with mstrDisSave under
        ' automatic adjustment and mstrDis otherwise.
        If getdata(FindValue("LKBZ梁底增加承重杆间距调整")) = "软件自动调整" Then
            PrintLine(mfilenum, "1")
            mstrNum = mstrDisSave
        Else
            PrintLine(mfilenum, "1")
            mstrNum = mstrDis
        End If
        PrintLine(mfilenum, mstrNum)


        PrintLine(mfilenum, getdata(FindValue("LKBZ梁底次龙骨根数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ顶托内托梁材料选择")))

        PrintLine(mfilenum, getdata(FindValue("LKBZ次龙骨材料选择")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ梁底支撑次龙骨长度")))

        PrintLine(mfilenum, getdata(FindValue("LKBZ梁底支撑次龙骨间距")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ梁截面宽度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ梁截面高度")))
        ' FindValue returns -1 for an absent key; the method then falls back to "1" so the line
        ' count stays fixed.
        If FindValue("LKBZ次龙骨计算方法") <> -1 Then
            PrintLine(mfilenum, getdata(FindValue("LKBZ次龙骨计算方法")))
        Else
            PrintLine(mfilenum, "1")
        End If
        PrintLine(mfilenum, getdata(FindValue("LKBZ立杆梁跨度方向间距数值")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ脚手架步距数值")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ脚手架顶层步距数值")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ扫地杆高度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ悬臂长度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ脚手架搭设高度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ脚手架纵向宽度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ脚手架横向宽度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ脚手架横向跨数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ顶部围栏高度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ立杆钢管直径")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ立杆钢管壁厚")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ水平杆钢管直径")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ水平杆钢管壁厚")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ立杆钢管材质")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ水平杆钢管材质")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ剪刀撑")))

        PrintLine(mfilenum, getdata(FindValue("LKBZ模板自重")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ混凝土和钢筋自重")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ施工均布荷载标准值")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ梁两侧楼板荷载计算方式")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ梁两侧楼板厚度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ梁两侧楼板计算长度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ立杆板底横向间距数值")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ立杆板底纵向间距数值")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ钢管强度折减系数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ结构重要性系数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ永久荷载分项系数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ可变荷载分项系数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ是否计算风载")))

        ' If the wind key is absent, default values 0.3, 0.24 and 1.2 replace the three looked-up
        ' wind values, so three lines are written here either way.
        If FindValue("LKBZ是否计算风载") = -1 Then
            PrintLine(mfilenum, "0.3")
            PrintLine(mfilenum, "0.24")
            PrintLine(mfilenum, "1.2")
        Else
            PrintLine(mfilenum, getdata(FindValue("LKBZ基本风压")))
            PrintLine(mfilenum, getdata(FindValue("LKBZ风荷载体型系数")))
            PrintLine(mfilenum, getdata(FindValue("LKBZ风荷载高度变化系数")))
        End If
        PrintLine(mfilenum, getdata(FindValue("LKBZ支架是否算地基")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ支架地基承载力标准值")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ支架基础底面面积")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ支架脚手架地基承载力调整系数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ支架是否算楼板")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ钢筋级别")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ楼板的混凝土号")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ每标准层施工天数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ每平方米楼板截面的钢筋面积")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ计算楼板的宽度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ计算楼板的厚度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ计算楼板的跨度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ面板厚度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ面板剪切强度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ面板抗弯强度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ面板弹性模量")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ木方剪切强度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ木方抗弯强度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ木方弹性模量")))
        ' MainBeam then SecondBeam append their own blocks at this point, and the three lines
        ' after them must follow in this order.
        MainBeam(mfilenum)
        SecondBeam(mfilenum)

        PrintLine(mfilenum, getdata(FindValue("LKBZ节点转动刚度")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ单元框架纵向跨数")))
        PrintLine(mfilenum, getdata(FindValue("LKBZ单元框架横向跨数")))


        ' Exit Function keeps the success path from running into LH.
        FileClose(mfilenum)
        Exit Function
' Any runtime error during the writes lands here: the message is shown, False is returned and the
' file number is closed.
LH:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(mfilenum)
        Exit Function
    End Function

    ''' <summary>
    ''' Only the button at index 1, the second button, opens frmHeZaiParam; other buttons do nothing
    ''' here.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub


    ''' <summary>
    ''' An empty gstrReturnVal means nothing was chosen and the text is kept; the popup closes
    ''' either way and the global is cleared so a later reader does not reuse it.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        '取选中的对象
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
        End If
        Me.PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""
    End Sub

    ''' <summary>
    ''' Same handoff as TuoLangMatter, for PopupContainerEdit5.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        '取选中的对象
        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
        End If
        Me.PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""
    End Sub

    Private Sub loadpic()
        Dim strBMPPath As String
        strBMPPath = app.path
        If Strings.Right(strBMPPath, 1) = "\" Then
            strBMPPath = strBMPPath & "bmp\"
        Else
            strBMPPath = strBMPPath & "/bmp/"
        End If
    End Sub
    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub
    Private Sub ButtonEdit6_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' Clearing the global before the modal dialog keeps a stale value from being taken as a
        ' choice; an empty result leaves ButtonEdit6 unchanged.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""

    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim strBMPPath As String
        Dim intIndex As Integer
        strBMPPath = app.path
        If Strings.Right(strBMPPath, 1) = "\" Then
            strBMPPath = strBMPPath & "bmp\"
        Else
            strBMPPath = strBMPPath & "/bmp/"
        End If
        ' Indexes 0 and 1 switch the spacing label and whether SpinEdit4 is editable, and both
        ' reset the mode to automatic, rewriting mstrParam's first field to match. Any other
        ' index, such as -1, leaves the label and SpinEdit4 unchanged.
        intIndex = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True
        Select Case intIndex
            Case 0
                Me.Label63.Text = "次龙骨间距(m)"
                SpinEdit4.Enabled = False

                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")

            Case 1
                Me.Label63.Text = "顶托梁间距(m)"
                SpinEdit4.Enabled = True

                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End Select
        PictureEdit1.Refresh()
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim intIndex As Integer
        intIndex = ComboBoxEdit2.SelectedIndex
        ' The index becomes the same +7 code used in the data file; 6 arises only with no
        ' selection (-1), which sets mstrParam's last field to 1 instead of 0. mstrParam reads
        ' "mode,count,width,flag", e.g. "软件自动调整,3,0.3,0".
        intIndex = intIndex + 7
        If intIndex = 6 Then
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",1"
        Else
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",0"
        End If
        Call UpdateData(True, Me)
        ' The dialog gets the plain index back (intIndex - 7), TextEdit23 as a number, SpinEdit4
        ' as an integer, TextEdit14 times 1000 (0.3 becomes 300), and the current list and
        ' parameter string.
        frmSuportDisAdjustNew.ShowMe2(intIndex - 7, c2dbl(TextEdit23.Text), CInt(SpinEdit4.Text), c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True)

        ' The result is a comma list with the mode first and the count second, and gstrReturnVal1
        ' holds the spacing list; the count is copied only outside automatic mode. An empty result
        ' keeps the previous mstrParam and mstrDis.
        If gstrReturnVal <> "" Then
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If
            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If

        ' gstrLKBeamPole is refreshed from mstrDis whether or not the dialog returned a value, and
        ' both globals are cleared for the next dialog.
        gstrLKBeamPole = ""
        gstrLKBeamPole = mstrDis
        gstrReturnVal = ""
        gstrReturnVal1 = ""

        DrawWMFPic()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    ''' <summary>
    ''' Builds a semicolon-separated parameter string in a fixed field order and passes it, with the
    ''' application folder, to MdiMain.DRAWOUT with code 7. The fields are ComboBoxEdit7,
    ''' TextEdit23, ButtonEdit4, the mode code, ComboBoxEdit8, TextEdit9, TextEdit14, TextEdit15,
    ''' fixed 60 and 80, SpinEdit3, SpinEdit4, the manual flag, mstrDis, the two material radio
    ''' indexes and a trailing 0.
    ''' </summary>
    Private Sub DrawWMFPic()
        ' Errors are ignored so that drawing failures or missing image files never interrupt
        ' editing. A failed load leaves the beam picture empty and the other picture as it was.
        On Error Resume Next
        Dim strBMPpath As String
        Dim strParam As String
        Dim i As Long
        i = 0


        ' Unlike the other path builders here, this one ensures a trailing backslash and adds bmp\
        ' only in the file names below.
        strBMPpath = app.path()
        If Strings.Right(strBMPpath, 1) <> "\" Then
            strBMPpath = strBMPpath + "\"
        End If
        strParam = ComboBoxEdit7.Text
        strParam = strParam & ";" & TextEdit23.Text
        strParam = strParam & ";" & ButtonEdit4.Text
        ' With no selection the sum is 6; clamping to 7 draws it the same as the first entry.
        i = ComboBoxEdit2.SelectedIndex + 7
        If i < 7 Then i = 7
        strParam = strParam & ";" & CStr(i)

        strParam = strParam & ";" & ComboBoxEdit8.Text
        strParam = strParam & ";" & TextEdit9.Text
        strParam = strParam & ";" & TextEdit14.Text
        strParam = strParam & ";" & TextEdit15.Text
        strParam = strParam & ";" & "60"
        strParam = strParam & ";" & "80"
        strParam = strParam & ";" & SpinEdit3.Text
        strParam = strParam & ";" & SpinEdit4.Text

        ' 0 marks automatic spacing, 1 any other mode.
        If ButtonEdit7.Text = "软件自动调整" Then
            strParam = strParam & ";" & "0"
        Else
            strParam = strParam & ";" & "1"
        End If
        strParam = strParam & ";" & mstrDis '顶托梁
        strParam = strParam & ";" & CStr(FrmTopMatterSel1.RadioGroup1.SelectedIndex)
        strParam = strParam & ";" & CStr(FrmSecondMatterSel1.RadioGroup1.SelectedIndex)
        strParam = strParam & ";" & "0"

        ' The current image is detached and disposed before DRAWOUT runs, so the control holds no
        ' image while the picture file is produced.
        Dim oldImg As Image = PictureEdit1.Image
        PictureEdit1.Image = Nothing
        If oldImg IsNot Nothing Then oldImg.Dispose()
        MdiMain.DRAWOUT(7, strParam, strBMPpath)
        ' Without a generated WMF the static beam image is shown instead; PictureEdit2 always
        ' shows that static image.
        If FileIsExist(strBMPpath + "yCAL_BEAM_H.wmf") Then
            SetPicImage(PictureEdit1, strBMPpath + "yCAL_BEAM_H.wmf")
        Else
            SetPicImage(PictureEdit1, strBMPpath + "bmp\BeamLK.jpg")
        End If
        SetPicImage(PictureEdit2, strBMPpath + "bmp\BeamLK.jpg")
    End Sub

    ''' <summary>
    ''' The whole file is read into memory, so the loaded image holds no handle on the file. The old
    ''' image is disposed only after the new one is in place, and a missing file raises an error to
    ''' the caller with the control unchanged.
    ''' </summary>
    Private Sub SetPicImage(ByVal pic As PictureEdit, ByVal strFile As String)
        Dim oldImg As Image = pic.Image
        pic.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strFile)))
        If oldImg IsNot Nothing Then oldImg.Dispose()
    End Sub

    Private Sub SpinEdit3_Leave(sender As Object, e As EventArgs) Handles SpinEdit3.Leave
        ' mstrParam's second field is the count saved with the last spacing setup. Leaving
        ' SpinEdit3 with a different count, e.g. 4 against "手工设置间距,3,0.3,0", falls back to
        ' automatic so a list made for 3 is not used with 4.
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub

    ''' <summary>
    ''' Each edit to an input that appears in the picture triggers a redraw.
    ''' </summary>
    Private Sub ComboBoxEdit7_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ComboBoxEdit8_EditValueChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit8.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit23_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit4_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit9_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
        ' A count of 1 disables ButtonEdit7 and any other count enables it; the redraw above runs
        ' first either way.
        If CInt(SpinEdit3.Text) = 1 Then
            ButtonEdit7.Enabled = False
        Else
            ButtonEdit7.Enabled = True
        End If
    End Sub

    Private Sub SpinEdit4_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(sender As Object, e As EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(sender As Object, e As EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        ' Passes the bmp folder, the application folder, the code 808 and this form to WriteBook.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    Private Sub Combo_Load_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Combo_Load.SelectedIndexChanged
        TDeadLoad.Enabled = True
        TLiveLoad.Enabled = True
        ' Indexes 0 and 1 fill fixed factor pairs (1.30/1.50 and 1.20/1.40) and lock both fields;
        ' any other index unlocks them and keeps the typed values.
        If Combo_Load.SelectedIndex = 0 Then
            TDeadLoad.Text = "1.30"
            TLiveLoad.Text = "1.50"
            TDeadLoad.Enabled = False
            TLiveLoad.Enabled = False
        ElseIf Combo_Load.SelectedIndex = 1 Then
            TDeadLoad.Text = "1.20"
            TLiveLoad.Text = "1.40"
            TDeadLoad.Enabled = False
            TLiveLoad.Enabled = False
        End If
    End Sub

    Private Sub IfSheer_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IfSheer.SelectedIndexChanged
        ' Only index 1 makes NKuaHX and NKuaZX editable; any other choice disables them without
        ' clearing their values.
        If IfSheer.SelectedIndex = 1 Then
            NKuaHX.Enabled = True
            NKuaZX.Enabled = True
        Else
            NKuaHX.Enabled = False
            NKuaZX.Enabled = False
        End If
    End Sub
End Class
