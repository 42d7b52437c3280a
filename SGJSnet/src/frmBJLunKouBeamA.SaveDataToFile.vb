' Part of the form class that writes the beam-support inputs to a plain text data file, keeps a
' preview picture in step with the edits, and handles the dialogs that fill some fields. Dialogs
' hand results back through the shared gstrReturnVal and gstrReturnVal1, which handlers read once
' and then clear so a later call never picks up a stale answer. mstrParam holds the spacing mode
' and its inputs as comma-separated text and mstrDis holds the spacing list. Both are set by the
' ButtonEdit7 dialog, pushed back to automatic mode by the support-mode combo and by SpinEdit3,
' and read by SaveDataToFile and DrawWMFPic.
Imports DevExpress.XtraEditors
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Data.OleDb
Imports System.Drawing
Imports SGJSnet.ShareClass
Imports DevExpress.XtraTreeList.Nodes

Partial Public Class frmBJLunKouBeamA
    Inherits BaseForm


    ''' <summary>
    ''' Returns True only when the file was written to the end. On any runtime error it shows the
    ''' message, returns False and closes the file. With no CFG path it writes nothing.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo ErrCtrl
        Dim sPath As String
        Dim intFile As Integer
        Dim strTemp As String

        sPath = getCFGPath()
        If sPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        ' The result is set to True before writing, so the error handler is what turns a failed
        ' write into False.
        SaveDataToFile = True

        intFile = FreeFile()
        ' The file name is joined straight onto the CFG path with no separator added. Output mode
        ' replaces any earlier file.
        FileOpen(intFile, sPath & "CAL_TLKBEAMA.DAT", OpenMode.Output)
        ' Each value goes on its own line, so a value's position is what identifies it. Adding,
        ' removing or reordering a PrintLine shifts every later value.
        PrintLine(intFile, "1") '梁的支架计算
        ' The form value is offset by 7, so a stored "0" is written as 7. ButtonEdit7_ButtonClick
        ' and DrawWMFPic use the same offset.
        PrintLine(intFile, Val(getdata(FindValue("BJLKB承重架支设方式", ""))) + 7) '梁的支架计算
        PrintLine(intFile, getdata(FindValue("BJLKB梁底承重立杆根数", "")))
        ' Automatic spacing is written as 0 and any other choice as 1. DrawWMFPic uses the same
        ' mapping.
        If getdata(FindValue("BJLKB梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            PrintLine(intFile, "0")
        Else
            PrintLine(intFile, "1")
        End If
        ' mstrDis is the spacing list from the ButtonEdit7 dialog.
        strTemp = mstrDis

        PrintLine(intFile, strTemp)
        PrintLine(intFile, getdata(FindValue("BJLKB梁底次龙骨根数", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB顶托内托梁材料选择", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB次龙骨材料选择", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB梁底支撑次龙骨长度", "")))

        PrintLine(intFile, getdata(FindValue("BJLKB梁底支撑次龙骨间距", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB梁截面宽度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB梁截面高度", "")))

        ' FindValue giving -1 means the item is absent. In that case "1" is written so the line
        ' still exists and later lines keep their positions.
        If FindValue("BJLKB次龙骨计算方法", "") <> -1 Then
            PrintLine(intFile, getdata(FindValue("BJLKB次龙骨计算方法", "")))
        Else
            PrintLine(intFile, "1")
        End If

        PrintLine(intFile, getdata(FindValue("BJLKB立杆梁跨度方向间距数值", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB脚手架步距数值", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB脚手架顶层步距数值", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB扫地杆高度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB悬臂长度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB脚手架搭设高度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB脚手架纵向宽度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB脚手架横向宽度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB脚手架横向跨数", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB顶部围栏高度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB立杆钢管直径", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB立杆钢管壁厚", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB水平杆钢管直径", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB水平杆钢管壁厚", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB立杆钢管材质", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB水平杆钢管材质", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB剪刀撑", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB模板自重", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB混凝土和钢筋自重", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB施工均布荷载标准值", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB梁两侧楼板荷载计算方式", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB梁两侧楼板计算长度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB梁两侧楼板厚度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB钢管强度折减系数", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB结构重要性系数", "")))
        ' These two lines are fixed values. They are not read from TDeadLoad and TLiveLoad.
        PrintLine(intFile, "1.3")
        PrintLine(intFile, "1.5")
        PrintLine(intFile, getdata(FindValue("BJLKB是否计算风载", "")))
        ' When the wind item gives -1, three fixed values fill the wind lines so the line count
        ' stays the same either way.
        If FindValue("BJLKB是否计算风载", "") = -1 Then
            PrintLine(intFile, "0.3")
            PrintLine(intFile, "0.24")
            PrintLine(intFile, "1.2")
        Else
            PrintLine(intFile, getdata(FindValue("BJLKB基本风压", "")))
            PrintLine(intFile, getdata(FindValue("BJLKB风荷载体型系数", "")))
            PrintLine(intFile, getdata(FindValue("BJLKB风荷载高度变化系数", "")))
        End If

        PrintLine(intFile, getdata(FindValue("BJLKB支架是否算地基", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB支架地基承载力标准值", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB支架基础底面面积", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB支架脚手架地基承载力调整系数", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB支架是否算楼板", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB钢筋级别", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB楼板的混凝土号", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB每标准层施工天数", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB每平方米楼板截面的钢筋面积", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB计算楼板的宽度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB计算楼板的厚度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB计算楼板的跨度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB面板厚度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB面板剪切强度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB面板抗弯强度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB面板弹性模量", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB木方剪切强度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB木方抗弯强度", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB木方弹性模量", "")))

        '梁底主龙骨
        Call MainBeam(intFile, False)
        '梁底支撑龙骨
        Call SecondBeam(intFile, False)

        ' MainBeam and SecondBeam are handed the open file number just above, so anything they
        ' print goes between the timber values and this line.
        PrintLine(intFile, getdata(FindValue("BJLKB节点转动刚度", "")))

        PrintLine(intFile, getdata(FindValue("BJLKB单元框架纵向跨数", "")))
        PrintLine(intFile, getdata(FindValue("BJLKB单元框架横向跨数", "")))

        ' On success the file is closed here. The error path closes it separately.
        FileClose(intFile)
        Exit Function
ErrCtrl:


        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(intFile)
        Exit Function


    End Function

    ''' <summary>
    ''' Acts only for the button at index 1. Other buttons on the editor do nothing.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)

        If e.Button.Index = 1 Then

            frmHeZaiParam.ShowMe()
        End If
    End Sub
    ''' <summary>
    ''' An empty return value leaves the popup's text and open state unchanged. Only a non-empty
    ''' value is copied in and the popup closed.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()

        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
            PopupContainerEdit7.ClosePopup()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as TuoLangMatter, applied to PopupContainerEdit5.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()

        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
            PopupContainerEdit5.ClosePopup()
        End If
    End Sub


    Private Sub loadpic()
        Dim strPath As String
        strPath = app.path
        ' The folder separator depends on whether app.path already ends with a backslash.
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If

    End Sub

    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = True

    End Sub

    ''' <summary>
    ''' The shared return value is cleared before the dialog so an old answer cannot be taken as
    ''' this one. It is cleared again afterward, and only a non-empty answer replaces the text.
    ''' </summary>
    Private Sub ButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim index As Integer, strPath As String
        strPath = app.path
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If

        ' Index 0 and index 1 switch the spacing and length labels and swap which of ButtonEdit4
        ' and SpinEdit4 is editable. Any other index only re-enables PopupContainerEdit5 and
        ' redraws.
        index = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True
        Select Case index
            Case 0 '面板下
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True
                Label50.Text = "梁底支撑龙骨长度(m)"
                SpinEdit4.Enabled = False
                ' A mode change drops any manual spacing. The button text and the mode stored in
                ' mstrParam both go back to automatic.
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            Case 1 '支撑龙骨下
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ButtonEdit4.Enabled = False
                Label50.Text = "梁底支撑托梁长度(m)"
                SpinEdit4.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End Select
        ' Redraws the preview so it matches the new mode.
        PictureEdit1.Refresh()
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim index As Integer

        ' Uses the same +7 offset as the saved file. A selection of -1 (nothing chosen) gives 6
        ' and the ",1" flag; every real selection gives ",0". The dialog receives index - 7, which
        ' is the raw selection again.
        index = ComboBoxEdit2.SelectedIndex + 7
        If index = 6 Then
            mstrParam = ButtonEdit7.Text + "," + SpinEdit3.Text + "," + TextEdit14.Text + ",1"
        Else
            mstrParam = ButtonEdit7.Text + "," + SpinEdit3.Text + "," + TextEdit14.Text + ",0"
        End If
        UpdateData(True, Me)
        ' TextEdit14 is scaled by 1000 before it is passed, so 0.6 becomes 600.
        frmSuportDisAdjust.ShowMe2(index - 7, c2dbl(TextEdit23.Text), CInt(SpinEdit4.Text), (c2dbl(TextEdit14.Text) * 1000), mstrDis, mstrParam, True, 0)
        If gstrReturnVal <> "" Then
            ' If the reply is "手工设置间距,4,…", the button shows the first field and SpinEdit3 takes
            ' 4. When the mode is automatic, SpinEdit3 keeps its own value.
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If
            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If
        ' gstrLKBeamPole is refreshed from mstrDis even when the dialog returned nothing.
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
        ' Any failure in drawing or loading the picture is skipped silently, so editing a field
        ' never raises an error.
        On Error Resume Next
        Dim index As Long, strData As String
        Dim strPath As String

        strPath = app.path
        If Strings.Right(strPath, 1) <> "\" Then
            strPath = strPath & "\"
        End If
        ' The drawing input is a positional list of 16 fields separated by semicolons. Its order
        ' must match what DRAWOUT expects.
        strData = ComboBoxEdit7.Text
        strData = strData + ";" + TextEdit23.Text
        strData = strData + ";" + ButtonEdit4.Text
        strData = strData + ";" + CStr(ComboBoxEdit2.SelectedIndex + 7)
        strData = strData + ";" + ComboBoxEdit8.Text
        strData = strData + ";" + TextEdit9.Text
        strData = strData + ";" + TextEdit14.Text
        strData = strData + ";" + TextEdit15.Text
        strData = strData + ";" + "60"
        strData = strData + ";" + "80"
        strData = strData + ";" + SpinEdit3.Text
        strData = strData + ";" + SpinEdit4.Text
        ' Same mapping as SaveDataToFile: automatic spacing is 0, anything else is 1.
        If ButtonEdit7.Text = "软件自动调整" Then
            strData = strData + ";" + "0"
        Else
            strData = strData + ";" + "1"
        End If

        strData = strData + ";" + mstrDis
        strData = strData + ";" + CStr(FrmTopMatterSel1.RadioGroup1.SelectedIndex)
        strData = strData + ";" + CStr(FrmSecondMatterSel1.RadioGroup1.SelectedIndex)

        DRAWOUT(5, strData, strPath)
        ' The picture shows yCAL_BEAM_H.WMF when that file is present in the application folder.
        ' Otherwise it falls back to the bundled JPEG. PictureEdit2 always shows the JPEG.
        If Dir(strPath + "yCAL_BEAM_H.WMF") <> "" Then
            SetPicture(PictureEdit1, strPath + "yCAL_BEAM_H.WMF")
        Else
            SetPicture(PictureEdit1, strPath + "bmp\BeamLK.jpg")

        End If
        SetPicture(PictureEdit2, strPath + "bmp\BeamLK.jpg")

    End Sub

    ''' <summary>
    ''' The whole file is read into memory first, so the image does not keep the file open and the
    ''' file can be replaced on the next redraw. The memory stream is left open because the image
    ''' still reads from it.
    ''' </summary>
    Private Sub SetPicture(ByVal pic As DevExpress.XtraEditors.PictureEdit, ByVal strFile As String)
        Dim imgOld As Image = pic.Image
        pic.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(strFile)))
        ' The old image is disposed only after the new one is in place, so the control never holds
        ' a disposed image.
        If imgOld IsNot Nothing Then imgOld.Dispose()
    End Sub


    Private Sub SpinEdit3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit3.Leave
        ' If mstrParam is "手工设置间距,4,…" and the user leaves SpinEdit3 showing 5, the count no
        ' longer matches. The mode then reverts to automatic in both the button and mstrParam.
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub

    ''' <summary>
    ''' This handler and the others down to SpinEdit4 watch controls whose values go into the
    ''' DrawWMFPic string, so each one only redraws.
    ''' </summary>
    Private Sub ComboBoxEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ComboBoxEdit8_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxEdit8.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit23_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    ''' <summary>
    ''' The popup editors also trigger a redraw. The drawing string takes the selection indexes of
    ''' the two material selectors, not the popup text.
    ''' </summary>
    Private Sub PopupContainerEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click

        ' Passes the bmp folder and the application folder, both built by appending to app.path,
        ' along with this form.
        gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 808, Me, "")

    End Sub

    Private Sub Combo_Load_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged
        ' Both fields are enabled first. Choice 0 then locks them at 1.30 and 1.50, and choice 1
        ' locks them at 1.20 and 1.40. Any other choice leaves them editable with their current
        ' text.
        TDeadLoad.Enabled = True
        TLiveLoad.Enabled = True
        If Combo_Load.SelectedIndex = 0 Then
            TDeadLoad.Text = "1.30"
            TLiveLoad.Text = "1.50"
            TDeadLoad.Enabled = False
            TLiveLoad.Enabled = False
        Else
            If Combo_Load.SelectedIndex = 1 Then
                TDeadLoad.Text = "1.20"
                TLiveLoad.Text = "1.40"
                TDeadLoad.Enabled = False
                TLiveLoad.Enabled = False
            End If
        End If
    End Sub

    Private Sub IfSheer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IfSheer.SelectedIndexChanged
        ' Only choice 1 enables the two span-count fields. Every other choice disables them.
        If IfSheer.SelectedIndex = 1 Then
            NKuaHX.Enabled = True
            NKuaZX.Enabled = True
        Else
            NKuaHX.Enabled = False
            NKuaZX.Enabled = False
        End If
    End Sub
End Class
