' Writes the beam support inputs to a fixed-order text file for a later calculation step, and
' keeps a preview picture in step with the inputs. SaveDataToFile looks up each named value with
' FindValue and getdata and prints one value per line. MainBeam and SecondBeam write their own
' blocks partway through, so the line order is what any reader of the file depends on. Almost
' every edit handler calls DrawWMFPic, which joins control values with semicolons, calls
' MdiMain.DRAWOUT and reloads the picture. mstrParam and mstrDis carry the support-spacing choice
' between the spacing dialog, the combo and leave handlers, the saved file and the drawing string,
' and gstrReturnVal passes dialog results back.
Imports VB = Microsoft.VisualBasic

Partial Public Class frmLunKouBeamA
    Inherits BaseForm

    '保存用户数据
    Private Function SaveDataToFile() As Boolean
        ' Any runtime error from here on jumps to Line1, which shows the message, returns False
        ' and closes the file, so a partly written file can be left behind.
        On Error GoTo Line1
        Dim FileNumber As Integer
        Dim mstrPath As String
        Dim mstrTemp3 As String
        ' An empty path stops the save before any file is opened, and the function returns False.
        mstrPath = getCFGPath()
        If mstrPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        ' The result is set to True before writing starts, and the error handler changes it back
        ' to False.
        SaveDataToFile = True
        FileNumber = FreeFile()
        ' OpenMode.Output creates the file or empties an existing one. The file name is appended
        ' straight onto the path, so the path needs to end with a separator already.
        FileOpen(FileNumber, mstrPath & "CAL_TLKBEAMA.DAT", OpenMode.Output)
        PrintLine(FileNumber, "0")
        ' The support mode is stored with the same offset of 7 that DrawWMFPic and
        ' ButtonEdit7_ButtonClick add to the combo index. For example, "1" is written as 8, and
        ' text Val cannot read becomes 0 and is written as 7.
        PrintLine(FileNumber, Val(getdata(FindValue("LKB承重架支设方式", ""))) + 7)
        PrintLine(FileNumber, getdata(FindValue("LKB梁底承重立杆根数", "")))
        ' Writes 0 when the spacing is set to adjust automatically and 1 for any other setting,
        ' the same flag DrawWMFPic sends.
        If getdata(FindValue("LKB梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            PrintLine(FileNumber, "0")
        Else
            PrintLine(FileNumber, "1")
        End If
        ' mstrDis is the spacing list last returned by the spacing dialog, and it is written
        ' unchanged as one line.
        mstrTemp3 = mstrDis
        PrintLine(FileNumber, mstrTemp3)
        PrintLine(FileNumber, getdata(FindValue("LKB梁底次龙骨根数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB顶托内托梁材料选择", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB次龙骨材料选择", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB梁底支撑次龙骨长度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB梁底支撑次龙骨间距", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB梁截面宽度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB梁截面高度", "")))
        ' FindValue returns -1 when the name is missing. In that case a default of 1 is written so
        ' that every later line stays in the same position.
        If FindValue("LKB次龙骨计算方法", "") <> -1 Then
            PrintLine(FileNumber, getdata(FindValue("LKB次龙骨计算方法", "")))
        Else
            PrintLine(FileNumber, "1")
        End If
        PrintLine(FileNumber, getdata(FindValue("LKB立杆梁跨度方向间距数值", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB脚手架步距数值", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB脚手架顶层步距数值", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB扫地杆高度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB悬臂长度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB脚手架搭设高度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB脚手架纵向宽度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB脚手架横向宽度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB脚手架横向跨数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB顶部围栏高度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB立杆钢管直径", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB立杆钢管壁厚", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB水平杆钢管直径", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB水平杆钢管壁厚", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB立杆钢管材质", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB水平杆钢管材质", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB剪刀撑", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB模板自重", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB混凝土和钢筋自重", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB施工均布荷载标准值", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB梁两侧楼板荷载计算方式", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB梁两侧楼板计算长度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB梁两侧楼板厚度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB钢管强度折减系数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB结构重要性系数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB永久荷载分项系数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB可变荷载分项系数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB是否计算风载", "")))
        ' If the wind entry cannot be found, three fixed values take the place of the three wind
        ' lines, which keeps the line count unchanged.
        If FindValue("LKB是否计算风载", "") = -1 Then
            PrintLine(FileNumber, "0.3")
            PrintLine(FileNumber, "0.24")
            PrintLine(FileNumber, "1.2")
        Else
            PrintLine(FileNumber, getdata(FindValue("LKB基本风压", "")))
            PrintLine(FileNumber, getdata(FindValue("LKB风荷载体型系数", "")))
            PrintLine(FileNumber, getdata(FindValue("LKB风荷载高度变化系数", "")))
        End If
        PrintLine(FileNumber, getdata(FindValue("LKB支架是否算地基", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB支架地基承载力标准值", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB支架基础底面面积", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB支架脚手架地基承载力调整系数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB支架是否算楼板", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB钢筋级别", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB楼板的混凝土号", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB每标准层施工天数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB每平方米楼板截面的钢筋面积", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB计算楼板的宽度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB计算楼板的厚度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB计算楼板的跨度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB面板厚度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB面板剪切强度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB面板抗弯强度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB面板弹性模量", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB木方剪切强度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB木方抗弯强度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB木方弹性模量", "")))
        ' Both helpers write to the same open file number between the timber properties and the
        ' node stiffness lines, so they must stay in this order.
        MainBeam(FileNumber, False)
        SecondBeam(FileNumber, False)
        PrintLine(FileNumber, getdata(FindValue("LKB节点转动刚度", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB单元框架纵向跨数", "")))
        PrintLine(FileNumber, getdata(FindValue("LKB单元框架横向跨数", "")))
        ' Closing the file flushes the written lines to disk. The Exit Function after it keeps the
        ' success path from falling into the error handler.
        FileClose(FileNumber)
        Exit Function
Line1:
        ' Reached only through On Error. It reports the error, marks the save as failed and closes
        ' the file number even if the file never opened.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(FileNumber)
    End Function
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only button index 1 opens the load parameter dialog, and clicks on any other button are
        ' ignored.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub


    ''' <summary>
    ''' Copies the material picked in the shared return value into the top-support popup and closes
    ''' it. An empty return leaves the current text as it is.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
            PopupContainerEdit7.ClosePopup()
        End If
    End Sub
    ''' <summary>
    ''' Works like TuoLangMatter, but for the secondary joist popup.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
            PopupContainerEdit5.ClosePopup()
        End If
    End Sub
    Private Sub loadpic()
        Dim mstrPath As String
        mstrPath = app.path()
        If VB.Right(mstrPath, 1) = "\" Then
            mstrPath = mstrPath & "bmp\"
        Else
            mstrPath = mstrPath & "/bmp/"
        End If
    End Sub
    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub
    Private Sub ButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' The shared return value is cleared before the modal table dialog so an old value is not
        ' taken as a choice. It is cleared again afterwards so other handlers do not pick it up.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""
    End Sub
    
    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim mstrPath As String
        Dim Temp As Integer
        mstrPath = app.path()
        If VB.Right(mstrPath, 1) = "\" Then
            mstrPath = mstrPath & "bmp\"
        Else
            mstrPath = mstrPath & "/bmp/"
        End If
        ' Both known layouts switch the spacing back to automatic, both in the button text and
        ' inside mstrParam, so the next time the spacing dialog opens it starts in automatic mode.
        ' Any other index only enables PopupContainerEdit5.
        Temp = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True
        Select Case Temp
            Case 0 '龙骨间距
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True
                Label50.Text = "梁底支撑龙骨长度(m)"
                SpinEdit4.Enabled = False
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            Case 1 '龙骨间距+托梁间距
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ButtonEdit4.Enabled = False
                Label50.Text = "梁底支撑托梁长度(m)"
                SpinEdit4.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End Select
        ' The picture is refreshed and redrawn because the layout change affects what DRAWOUT
        ' draws.
        PictureEdit1.Refresh()
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim mintHJB As Integer
        mintHJB = ComboBoxEdit2.SelectedIndex
        ' The same offset of 7 is used as in the saved file. The test against 6 is true only when
        ' nothing is selected (index -1), which gives a last field of 1, and any selection gives
        ' 0. For example, index 0 becomes 7 and produces "…,0".
        mintHJB = mintHJB + 7
        If mintHJB = 6 Then
            Me.mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",1"
        Else
            Me.mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",0"
        End If
        UpdateData(True, Me)
        ' The dialog receives the plain index again, TextEdit23 as a double, the SpinEdit4 count,
        ' and TextEdit14 scaled by 1000 (0.35 becomes 350), together with the current spacing list
        ' and parameters.
        frmSuportDisAdjust.ShowMe2(mintHJB - 7, c2dbl(TextEdit23.Text), CInt(SpinEdit4.Text), c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True, 0)
        ' On return, the first comma field holds the mode and the second holds the count. The
        ' count is copied into SpinEdit3 only for manual spacing, and gstrReturnVal1 carries the
        ' new spacing list.
        If gstrReturnVal <> "" Then
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            Me.mstrParam = gstrReturnVal
            Me.mstrDis = gstrReturnVal1
        End If
        ' gstrLKBeamPole receives mstrDis even when the dialog was cancelled, and both return
        ' values are cleared so later dialogs start empty.
        gstrLKBeamPole = ""
        gstrLKBeamPole = mstrDis
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub
    Private Sub DrawWMFPic()
        ' Any failure while drawing or loading an image is skipped instead of raising an error; a
        ' failed load leaves the beam picture empty and the other picture as it was.
        On Error Resume Next
        Dim i As Long = 0
        Dim paramString, mstrPath As String
        mstrPath = app.path()
        ' A trailing backslash is added so that the metafile and bmp names below can be appended
        ' directly.
        If VB.Right(mstrPath, 1) <> "\" Then
            mstrPath = mstrPath & "\"
        End If
        ' The fields are joined with semicolons in a fixed order, and the layout index uses the
        ' same +7 offset as the saved file.
        paramString = ComboBoxEdit7.Text
        paramString = paramString & ";" & TextEdit23.Text
        paramString = paramString & ";" & ButtonEdit4.Text
        paramString = paramString & ";" & ComboBoxEdit2.SelectedIndex + 7
        paramString = paramString & ";" & ComboBoxEdit8.Text
        paramString = paramString & ";" & TextEdit9.Text
        paramString = paramString & ";" & TextEdit14.Text
        paramString = paramString & ";" & TextEdit15.Text
        paramString = paramString & ";" & "60"
        paramString = paramString & ";" & "80"
        paramString = paramString & ";" & SpinEdit3.Text
        paramString = paramString & ";" & SpinEdit4.Text
        ' The last part of the string is the automatic/manual flag, the spacing list, and the
        ' selected material index from each of the two material selectors.
        If ButtonEdit7.Text = "软件自动调整" Then
            paramString = paramString & ";" & "0"
        Else
            paramString = paramString & ";" & "1"
        End If
        paramString = paramString & ";" & mstrDis
        paramString = paramString & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
        paramString = paramString & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex
        ' Image.FromFile keeps its file locked until the image is disposed. The old picture is
        ' therefore released before DRAWOUT runs, so the metafile can be written again.
        Dim oldImg As Image = Me.PictureEdit1.Image
        Me.PictureEdit1.Image = Nothing
        If oldImg IsNot Nothing Then oldImg.Dispose()
        MdiMain.DRAWOUT(5, paramString, (mstrPath))
        ' Dir returns an empty string when the metafile is missing, and in that case the static
        ' beam picture is shown instead.
        If Dir(mstrPath & "yCAL_BEAM_H.WMF") <> "" Then
            Me.PictureEdit1.Image = Image.FromFile(mstrPath & "yCAL_BEAM_H.WMF")
        Else
            Me.PictureEdit1.Image = Image.FromFile(mstrPath & "bmp\BeamLK.jpg")
        End If


        Dim oldImg2 As Image = Me.PictureEdit2.Image
        Me.PictureEdit2.Image = Image.FromFile(mstrPath & "bmp\BeamLK.jpg")
        ' The second picture is always reloaded from the same file, and the old image is disposed
        ' only when it is a different object from the new one.
        If oldImg2 IsNot Nothing AndAlso oldImg2 IsNot PictureEdit2.Image Then oldImg2.Dispose()
    End Sub
    Private Sub SpinEdit3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit3.Leave
        ' If the count typed into SpinEdit3 differs from the second field of mstrParam, the
        ' spacing mode goes back to automatic. For example, with mstrParam "手工设置间距,4,0.3,0" and 5
        ' typed, the button shows "软件自动调整".
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub

    ''' <summary>
    ''' Each of these change handlers redraws the preview. Text that other handlers set in code,
    ''' such as ButtonEdit7.Text, also triggers a redraw.
    ''' </summary>
    Private Sub ComboBoxEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ComboBoxEdit8_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit23_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub
    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub
    Private Sub TextEdit15_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The bmp and output paths get a backslash added without checking for a trailing one,
        ' unlike in DrawWMFPic.
        gclsOutPut.WriteBook(app.path() & "\bmp\", app.path() & "\", 808, Me, "")
    End Sub

    Private Sub Combo_Load_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged
        TDeadLoad.Enabled = True
        TLiveLoad.Enabled = True
        ' Indexes 0 and 1 fill in fixed factor pairs and lock both fields. Any other index leaves
        ' the fields editable with their current text.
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

    Private Sub IfSheer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IfSheer.SelectedIndexChanged
        ' The two span-count fields can be edited only when IfSheer is at index 1.
        If IfSheer.SelectedIndex = 1 Then
            NKuaHX.Enabled = True
            NKuaZX.Enabled = True
        Else
            NKuaHX.Enabled = False
            NKuaZX.Enabled = False
        End If
    End Sub
End Class
