' Writes the beam-support inputs to a line-per-value data file in the CFG directory, redraws the
' preview whenever an input changes, and keeps the spacing settings in step between the spacing
' dialog, the saved file and the drawing. Dialogs hand results back through the shared
' gstrReturnVal (and gstrReturnVal1), which each handler clears after reading so a later reader
' never sees a stale value. The spacing state lives in mstrParam, a comma-separated
' mode/count/width/flag string, and mstrDis, the spacing list; both feed DrawWMFPic, and
' SaveDataToFile writes mstrDis or mstrDisSave. The support-layout selection is encoded as
' SelectedIndex + 7 in every place it is passed on.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmBJLunKouBeamGZ
    Inherits BaseForm

    ''' <summary>
    ''' Returns False when no CFG path is found or any runtime error occurs, otherwise True. Lines
    ''' carry no labels, so each value is identified only by its position; adding, removing or
    ''' reordering a PrintLine shifts every later value.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo ErrorHandler

        Dim CFGPath As String
        Dim FileNumber As Integer
        Dim tmp As String
        CFGPath = getCFGPath()
        ' An empty path stops here, before any file is opened, so nothing is written.
        If CFGPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' The result is set to True before writing; the error handler turns it back to False.
        SaveDataToFile = True
        ' FreeFile supplies an unused file number; opening in Output mode creates the file or
        ' truncates an existing one.
        FileNumber = FreeFile()
        FileOpen(FileNumber, CFGPath + "CAL_TLKBEAMGZ.DAT", OpenMode.Output)
        PrintLine(FileNumber, "1")
        ' The support mode is stored offset by 7, e.g. text "0" gives 7 and "1" gives 8, the same
        ' encoding DrawWMFPic and the spacing dialog use; non-numeric text gives Val 0 and so 7.
        PrintLine(FileNumber, (Val(getdata(FindValue("BJLKBZ承重架支设方式"))) + 7))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁底承重立杆根数")))
        ' The adjustment setting picks the spacing string written on the following line:
        ' mstrDisSave for automatic adjustment, mstrDis otherwise.
        If getdata(FindValue("BJLKBZ梁底增加承重杆间距调整")) = "软件自动调整" Then
            PrintLine(FileNumber, "1")
            tmp = mstrDisSave
        Else
            PrintLine(FileNumber, "1")
            tmp = mstrDis
        End If
        PrintLine(FileNumber, tmp)
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁底次龙骨根数")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ顶托内托梁材料选择")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ次龙骨材料选择")))


        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁底支撑次龙骨长度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁底支撑次龙骨间距")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁截面宽度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁截面高度")))
        ' A result of -1 from FindValue means the item is absent; writing "1" instead keeps the
        ' line count fixed so later values stay in place.
        If FindValue("BJLKBZ次龙骨计算方法") <> -1 Then
            PrintLine(FileNumber, getdata(FindValue("BJLKBZ次龙骨计算方法")))
        Else
            PrintLine(FileNumber, "1")
        End If
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ立杆梁跨度方向间距数值")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ脚手架步距数值")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ脚手架顶层步距数值")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ扫地杆高度")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ悬臂长度")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ脚手架搭设高度")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ脚手架纵向宽度")))


        PrintLine(FileNumber, getdata(FindValue("BJLKBZ脚手架横向宽度")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ脚手架横向跨数")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ顶部围栏高度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ立杆钢管直径")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ立杆钢管壁厚")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ水平杆钢管直径")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ水平杆钢管壁厚")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ立杆钢管材质")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ水平杆钢管材质")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ剪刀撑")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ模板自重")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ混凝土和钢筋自重")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ施工均布荷载标准值")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁两侧楼板荷载计算方式")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁两侧楼板厚度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ梁两侧楼板计算长度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ立杆板底横向间距数值")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ立杆板底纵向间距数值")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ钢管强度折减系数")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ结构重要性系数")))
        ' Load factors 1.3 and 1.5 are written as constants, the same pair Combo_Load's first
        ' option puts in TDeadLoad and TLiveLoad; those boxes are not read here.
        PrintLine(FileNumber, "1.3")
        PrintLine(FileNumber, "1.5")

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ是否计算风载")))
        ' When the wind item is absent, defaults 0.3, 0.24 and 1.2 fill the three wind lines so
        ' the positions that follow do not move.
        If FindValue("BJLKBZ是否计算风载") = -1 Then
            PrintLine(FileNumber, "0.3")
            PrintLine(FileNumber, "0.24")
            PrintLine(FileNumber, "1.2")
        Else
            PrintLine(FileNumber, getdata(FindValue("BJLKBZ基本风压")))
            PrintLine(FileNumber, getdata(FindValue("BJLKBZ风荷载体型系数")))
            PrintLine(FileNumber, getdata(FindValue("BJLKBZ风荷载高度变化系数")))
        End If

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ支架是否算地基")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ支架地基承载力标准值")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ支架基础底面面积")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ支架脚手架地基承载力调整系数")))


        PrintLine(FileNumber, getdata(FindValue("BJLKBZ支架是否算楼板")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ钢筋级别")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ楼板的混凝土号")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ每标准层施工天数")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ每平方米楼板截面的钢筋面积")))

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ计算楼板的宽度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ计算楼板的厚度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ计算楼板的跨度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ面板厚度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ面板剪切强度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ面板抗弯强度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ面板弹性模量")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ木方剪切强度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ木方抗弯强度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ木方弹性模量")))
        ' Both calls receive the open file number, so anything they write lands between the timber
        ' properties and the last three values.
        MainBeam(FileNumber, False)
        SecondBeam(FileNumber, False)

        PrintLine(FileNumber, getdata(FindValue("BJLKBZ节点转动刚度")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ单元框架纵向跨数")))
        PrintLine(FileNumber, getdata(FindValue("BJLKBZ单元框架横向跨数")))
        ' The file is closed on the success path too, releasing the handle before returning.
        FileClose(FileNumber)
        Exit Function

' Reports the error text, returns False and closes the file; the file may already hold a partial
' set of lines.
ErrorHandler:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(FileNumber)
        Exit Function

    End Function


    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As ButtonPressedEventArgs)
        ' Only the button at index 1 opens frmHeZaiParam; other buttons do nothing here.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub


    ''' <summary>
    ''' Overrides the BaseForm hook: a non-empty gstrReturnVal becomes the text of
    ''' PopupContainerEdit7, the popup closes and the global is cleared for the next use.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then PopupContainerEdit7.Text = gstrReturnVal
        PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""
    End Sub
    ''' <summary>
    ''' Same pattern as TuoLangMatter, targeting PopupContainerEdit5.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then PopupContainerEdit5.Text = gstrReturnVal
        PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""
    End Sub
    Private Sub loadpic()
        Dim tmppath As String
        tmppath = app.path
        If Strings.Right(tmppath, 1) = "\" Then
            tmppath = tmppath + "bmp\"
        Else
            tmppath = tmppath + "/bmp/"
        End If


    End Sub
    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub


    Private Sub ButtonEdit6_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' Clearing before the modal dialog ensures only a value set by frmTable is copied into
        ' ButtonEdit6.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then ButtonEdit6.Text = gstrReturnVal
        gstrReturnVal = ""
    End Sub
    '立杆布置改变
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim tmppath As String
        tmppath = app.path
        If Strings.Right(tmppath, 1) = "\" Then
            tmppath = tmppath + "bmp\"
        Else
            tmppath = tmppath + "/bmp/"
        End If
        Dim n As Integer
        n = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True
        ' Index 0 labels the spacing as secondary-joist spacing and locks SpinEdit4; index 1
        ' labels it as top-support-beam spacing and unlocks it. Both reset the mode to automatic
        ' in ButtonEdit7 and in mstrParam; any other index leaves the controls as they were.
        Select Case n
            Case 0
                Label63.Text = "次龙骨间距(m)"
                SpinEdit4.Enabled = False
                ButtonEdit7.Text = "软件自动调整"

                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            Case 1
                Label63.Text = "顶托梁间距(m)"
                SpinEdit4.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")


        End Select

        ' The picture is refreshed and then redrawn so the preview reflects the new layout.
        PictureEdit1.Refresh()
        DrawWMFPic()
    End Sub
    '次龙骨间距设置
    Private Sub ButtonEdit7_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        '具体设置间距过程
        Dim n As Integer

        n = ComboBoxEdit2.SelectedIndex
        ' With the +7 offset, index 0 gives 7 and 1 gives 8; n is 6 only when nothing is selected
        ' (index -1), which sets the last field of mstrParam to "1". Example: count "3" and width
        ' "0.3" give "<mode>,3,0.3,0".
        n = n + 7
        If n = 6 Then
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & "," & "1"
        Else
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & "," & "0"
        End If
        Data.UpdateData(True, Me) '将界面数据写入数据库
        ' n - 7 turns the code back into the selection index; the width is multiplied by 1000, so
        ' 0.3 is passed as 300.
        Call frmSuportDisAdjustNew.ShowMe2(n - 7, c2dbl(TextEdit23.Text), SpinEdit4.Text, c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True)
        If gstrReturnVal <> "" Then ' 有设置间距
            ' Field 1 of the returned string is the mode; the count in field 2 is copied to
            ' SpinEdit3 only for manual spacing, while mstrParam and mstrDis take the whole
            ' returned strings.
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If
        ' gstrLKBeamPole mirrors mstrDis even when the dialog returned nothing, so it always holds
        ' the current spacing list.
        gstrLKBeamPole = ""
        gstrLKBeamPole = mstrDis


        ' Both return globals are cleared so the next dialog starts empty.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()
    End Sub
    Private Sub SimpleButton3_Click(sender As Object, e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub
    ''' <summary>
    ''' Packs 17 semicolon-separated fields, read positionally, from the current inputs and spacing
    ''' state, asks MdiMain.DRAWOUT (code 7) to draw into the application directory, then shows
    ''' yCAL_BEAM_H.WMF from there, falling back to bmp\BeamLK.jpg when it is missing.
    ''' </summary>
    Private Sub DrawWMFPic()
        ' Errors while drawing or loading images are skipped; a failed image load leaves the beam
        ' picture empty and the other picture in place.
        On Error Resume Next
        Dim tmppath As String
        Dim tmpval As String
        Dim n As Long
        Dim m As Integer
        n = 0
        tmppath = app.path
        ' The directory must end with a backslash because file names are appended directly below.
        If Strings.Right(tmppath, 1) <> "\" Then
            tmppath = tmppath + "\"
        End If
        tmpval = ComboBoxEdit7.Text
        tmpval = tmpval & ";" & TextEdit23.Text
        tmpval = tmpval & ";" & ButtonEdit4.Text

        ' The same +7 layout code as elsewhere; with no selection, -1 + 7 = 6 is raised to 7.
        m = ComboBoxEdit2.SelectedIndex + 7
        If m < 7 Then m = 7
        tmpval = tmpval & ";" & CStr(m)

        tmpval = tmpval & ";" & ComboBoxEdit8.Text

        tmpval = tmpval & ";" & TextEdit9.Text
        tmpval = tmpval & ";" & TextEdit14.Text
        tmpval = tmpval & ";" & TextEdit15.Text

        tmpval = tmpval & ";" & "60"
        tmpval = tmpval & ";" & "80"
        tmpval = tmpval & ";" & SpinEdit3.Text
        tmpval = tmpval & ";" & SpinEdit4.Text
        ' The flag is 0 for automatic spacing and 1 for manual spacing.
        If ButtonEdit7.Text = "软件自动调整" Then
            tmpval = tmpval & ";" & "0"
        Else
            tmpval = tmpval & ";" & "1"
        End If

        tmpval = tmpval & ";" & mstrDis
        tmpval = tmpval & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
        tmpval = tmpval & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex
        tmpval = tmpval & ";" & "0"

        ' An Image loaded with FromFile keeps its file locked, so the old picture is released
        ' before DRAWOUT rewrites the WMF.
        Dim oldImg As Image = PictureEdit1.Image
        PictureEdit1.Image = Nothing
        If oldImg IsNot Nothing Then oldImg.Dispose()
        MdiMain.DRAWOUT(7, tmpval, tmppath)

        ' Dir returns an empty string when the drawn file does not exist.
        If Dir(tmppath & "yCAL_BEAM_H.WMF") <> "" Then
            PictureEdit1.Image = Image.FromFile(tmppath & "yCAL_BEAM_H.WMF")
        Else
            PictureEdit1.Image = PictureEdit1.Image.FromFile(tmppath & "bmp\BeamLK.jpg")
        End If
        ' The fixed image is reloaded on each redraw; the old one is disposed only after
        ' replacement and only if it is a different object.
        Dim oldImg2 As Image = PictureEdit2.Image
        PictureEdit2.Image = Image.FromFile(tmppath & "bmp\BeamLK.jpg")
        If oldImg2 IsNot Nothing AndAlso oldImg2 IsNot PictureEdit2.Image Then oldImg2.Dispose()
    End Sub
    Private Sub SpinEdit3_Leave(sender As System.Object, e As System.EventArgs) Handles SpinEdit3.Leave
        ' Changing the count so it no longer matches field 2 of mstrParam drops manual spacing and
        ' returns to automatic mode.
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub

    ''' <summary>
    ''' Each EditValueChanged handler below calls DrawWMFPic so the preview follows the input it
    ''' watches.
    ''' </summary>
    Private Sub ComboBoxEdit7_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ComboBoxEdit8_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit8.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit23_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit4_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit9_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit3_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
        ' A count of 1 disables the spacing button, since there is no spacing between members to
        ' set.
        If CInt(SpinEdit3.Text) = 1 Then
            ButtonEdit7.Enabled = False
        Else
            ButtonEdit7.Enabled = True
        End If

    End Sub

    Private Sub SpinEdit4_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs) Handles BtnStructCoff.Click
        Call frmStructSafeCoff.ShowMe(0)
    End Sub


    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        Call gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 808, Me, "")

    End Sub

    ''' <summary>
    ''' Index 0 fills and locks 1.30/1.50, index 1 fills and locks 1.20/1.40; any other index leaves
    ''' the current values editable.
    ''' </summary>
    Private Sub Combo_Load_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged

        TDeadLoad.Enabled = True
        TLiveLoad.Enabled = True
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

    Private Sub IfSheer_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles IfSheer.SelectedIndexChanged
        ' The span-count fields are editable only when the second option (index 1) is chosen.
        If IfSheer.SelectedIndex = 1 Then
            NKuaHX.Enabled = True
            NKuaZX.Enabled = True
        Else
            NKuaHX.Enabled = False
            NKuaZX.Enabled = False

        End If
    End Sub

End Class
