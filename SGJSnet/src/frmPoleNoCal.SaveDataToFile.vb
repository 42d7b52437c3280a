' Validates the column section inputs, keeps a preview drawing in step with the geometry and
' bolt-spacing inputs, and writes the calculation input file. Edit handlers rebuild mstrParamB or
' mstrParamH as "mode,count,size" and call DrawWMFPic, which packs the current values into a
' semicolon-separated string, passes it to MdiMain.DRAWOUT with the application folder, and
' reloads the images found there. Dialogs hand their results back through the shared gstrReturnVal
' (and gstrReturnVal1), so each handler reads it straight after the dialog call and then clears
' it. SaveDataToFile writes one '#'-padded field per line to CAL_TCol.DAT in the CFG folder, and
' the line order is the file's format.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmPoleNoCal
    Inherits BaseForm

    ''' <summary>
    ''' Returns True only when B and H both lie in 100..50000 (both ends accepted) and, for hoop
    ''' section index 7, TextEdit10 is not smaller than TextEdit12. The first failing check shows
    ''' its message, focuses its box and returns False, so later checks are skipped. For example, B
    ''' = 80 stops at the first test and H is never checked.
    ''' </summary>
    Private Function CheckData() As Boolean
        CheckData = False

        If c2dbl(TextEdit1.Text) > 50000 Or c2dbl(TextEdit1.Text) < 100 Then
            MsgBox("柱截面宽度B必须在100到50000之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit1.Focus()
            Exit Function
        End If

        If c2dbl(TextEdit4.Text) > 50000 Or c2dbl(TextEdit4.Text) < 100 Then
            MsgBox("柱截面高度H必须在100到50000之间!", MsgBoxStyle.OkOnly, "提示")
            TextEdit4.Focus()
            Exit Function
        End If

        ' The width/thickness test applies only to section index 7, and equal values pass it.
        If ComboBoxEdit4.SelectedIndex = 7 Then
            If c2dbl(TextEdit10.Text) < c2dbl(TextEdit12.Text) Then
                MsgBox("柱箍方钢管的宽度必需大于厚度!", MsgBoxStyle.OkOnly, "提示")
                TextEdit12.Focus()
                Exit Function
            End If
        End If

        CheckData = True
    End Function

    ''' <summary>
    ''' Because of On Error Resume Next, a failing step is skipped and the next one still runs. If
    ''' an image is missing or cannot be read, the preview shown before stays in place.
    ''' </summary>
    Private Sub DrawWMFPic()
        On Error Resume Next
        Dim lAddpic As Long = 0
        Dim Strin As String
        Dim tmpStr As String

        tmpStr = app.path

        ' A trailing backslash is added so that file names can be appended directly to the folder
        ' path.
        If Strings.Right(tmpStr, 1) <> "\" Then tmpStr = tmpStr & "\"

        ' The fields are positional, 14 in all: B; H; ComboBoxEdit2 index; SpinEdit2; SpinEdit3;
        ' 50; 80; SpinEdit1; SpinEdit4; B mode flag; mstrDisB; H mode flag; mstrDisH; material
        ' radio index. Inserting or reordering a field shifts every later one.
        Strin = TextEdit1.Text
        Strin = Strin & ";" & TextEdit4.Text
        Strin = Strin & ";" & ComboBoxEdit2.SelectedIndex
        Strin = Strin & ";" & SpinEdit2.Text
        Strin = Strin & ";" & SpinEdit3.Text
        Strin = Strin & ";" & "50" '竖楞离边缘距离
        Strin = Strin & ";" & "80" '对拉螺栓离边缘距离
        Strin = Strin & ";" & SpinEdit1.Text
        Strin = Strin & ";" & SpinEdit4.Text
        ' The flag is 0 when the B spacing mode reads "软件自动调整" and 1 for any other text. In both
        ' cases mstrDisB follows the flag.
        If ButtonEdit3.Text = "软件自动调整" Then
            Strin = Strin & ";" & 0
        Else
            Strin = Strin & ";" & 1
        End If
        Strin = Strin & ";" & mstrDisB
        If ButtonEdit5.Text = "软件自动调整" Then
            Strin = Strin & ";" & 0
        Else
            Strin = Strin & ";" & 1
        End If
        Strin = Strin & ";" & mstrDisH
        Strin = Strin & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex

        ' After drawing, the code checks with Dir that each output file exists before loading it,
        ' so a file that was not produced causes no load attempt.
        Call MdiMain.DRAWOUT(2, Strin, (tmpStr))
        If Dir(tmpStr & "CAL_COL0" & "_2018.WMF") <> "" Then SetPreviewImage(PictureEdit1, tmpStr & "CAL_COL0_2018.WMF")

        If Dir(tmpStr & "BMP\PolePng.png") <> "" Then SetPreviewImage(PictureEdit2, tmpStr & "BMP\PolePng.png")

    End Sub

    ''' <summary>
    ''' The file is read fully into memory, so it is not held open and the next DRAWOUT can
    ''' overwrite it. The old image is disposed only after the new one is assigned, so the control
    ''' never shows a disposed image.
    ''' </summary>
    Private Sub SetPreviewImage(ByVal pic As PictureEdit, ByVal path As String)
        Dim old As Image = pic.Image
        pic.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(path)))
        If old IsNot Nothing Then old.Dispose()
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged

        SetCombo(5)

    End Sub

    Private Sub ComboBoxEdit4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit4.SelectedIndexChanged
        SetCombo(0)
    End Sub

    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick

        ' gstrReturnVal is cleared before the dialog, so a stale value from another dialog is not
        ' taken as this result. The text changes only when the dialog leaves a non-empty value.
        gstrReturnVal = ""
        Call frmParamShow.ShowMe2("1024", True)
        If gstrReturnVal <> "" Then ButtonEdit2.Text = gstrReturnVal
        gstrReturnVal = ""

    End Sub

    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick

        ' This help text matches the 300 mm rule that SaveDataToFile applies when it chooses
        ' between the pouring and vibration loads.
        MsgBox("振捣混凝土时产生的荷载标准值，对垂直面模板可采用4kN/m2。柱边长大于300mm只组合倾倒混凝土荷载，否则只组合振捣混凝土荷载标准值。")

    End Sub

    Private Sub ButtonEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit1.ButtonClick

        ' The dialog call is bracketed by UpdateData(True, Me) before and UpdateData(False, Me)
        ' after, so keep that order if more steps are added.
        UpdateData(True, Me)
        Call frmConcreteYLCal.ShowMe()
        UpdateData(False, Me)

    End Sub

    Private Sub ButtonEdit3_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick

        Call frmBoltDisAdjust.ShowMe(c2dbl(TextEdit1.Text), mstrDisB, mstrParamB, False)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit1.Text = GetSubStr(gstrReturnVal, 2, ",")
                SpinEdit1.Enabled = False
            Else
                SpinEdit1.Enabled = True
            End If
            mstrParamB = gstrReturnVal
            mstrDisB = gstrReturnVal1
        End If
        DrawWMFPic()
        gstrReturnVal = ""

    End Sub

    Private Sub ButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick

        ' Unlike the B side, mstrParamH and mstrDisH are stored only for a non-automatic mode.
        ' Choosing automatic re-enables SpinEdit4 but keeps the previous mstrDisH.
        Call frmBoltDisAdjust.ShowMe(c2dbl(TextEdit4.Text), mstrDisH, mstrParamH, False)
        If gstrReturnVal <> "" Then ButtonEdit5.Text = GetSubStr(gstrReturnVal, 1, ",")
        If gstrReturnVal <> "" And GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then SpinEdit4.Text = GetSubStr(gstrReturnVal, 2, ",")
            mstrParamH = gstrReturnVal
            mstrDisH = gstrReturnVal1
            SpinEdit4.Enabled = False
        ElseIf gstrReturnVal <> "" Then
            SpinEdit4.Enabled = True
        End If
        DrawWMFPic()
        gstrReturnVal = ""

    End Sub

    ''' <summary>
    ''' A non-empty gstrReturnVal becomes the text of PopupContainerEdit4, which fires its change
    ''' handler and redraws the preview. The global is cleared in every case.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()

        If gstrReturnVal <> "" Then
            PopupContainerEdit4.Text = gstrReturnVal
            PopupContainerEdit4.ClosePopup()
        End If
        gstrReturnVal = ""

    End Sub

    ''' <summary>
    ''' Returns False after a message when no CFG path is found; nothing is written then. Any
    ''' runtime error shows its description, returns False and closes the file number.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean

        On Error GoTo Err_Handle
        Dim sf As Double

        Dim fn_row As Integer
        Dim cfgPath As String

        cfgPath = getCFGPath()
        If cfgPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If
        ' The result is set to True before writing, and only the error handler resets it to False.
        SaveDataToFile = True

        fn_row = FreeFile()
        FileOpen(fn_row, cfgPath & "CAL_TCol.DAT", OpenMode.Output)

        ' Each value is padded with '#' to width 15, matching the hard-coded 15-character lines
        ' further down.
        PrintLine(fn_row, formatStr(getdata(FindValue("柱截面宽度", "")), 15, "#", True)) '('柱截面宽度B
        PrintLine(fn_row, formatStr(getdata(FindValue("柱截面高度", "")), 15, "#", True)) '('柱截面高度H
        PrintLine(fn_row, formatStr(getdata(FindValue("柱计算长度", "")), 15, "#", True)) '('柱计算长度
        PrintLine(fn_row, formatStr(getdata(FindValue("新浇混凝土", "")), 15, "#", True)) '('新浇混凝土
        ' Only one of the two loads is written, chosen by the larger side. For example, B = 400
        ' and H = 250 gives 400 > 300, so the pouring load is written; exactly 300 writes the
        ' vibration load.
        sf = Max(Val(getdata(FindValue("柱截面宽度", ""))), Val(getdata(FindValue("柱截面高度", ""))))
        If sf > 300.0 Then
            PrintLine(fn_row, formatStr(getdata(FindValue("倾倒混凝土", "")), 15, "#", True)) '('倾倒混凝土
        Else
            PrintLine(fn_row, formatStr(getdata(FindValue("振捣混凝土", "")), 15, "#", True)) '('振捣混凝土
        End If
        PrintLine(fn_row, formatStr(getdata(FindValue("柱箍材料", "")), 15, "#", True))  '('柱箍材料
        PrintLine(fn_row, formatStr(getdata(FindValue("截面类型", "")), 15, "#", True)) '('截面类型
        PrintLine(fn_row, formatStr(getdata(FindValue("柱箍宽度", "")), 15, "#", True)) '('柱箍宽度
        PrintLine(fn_row, formatStr(getdata(FindValue("柱箍高度", "")), 15, "#", True)) '('柱箍高度
        PrintLine(fn_row, formatStr(getdata(FindValue("柱箍厚度", "")), 15, "#", True)) '('柱箍厚度
        PrintLine(fn_row, formatStr(getdata(FindValue("大断面柱模柱箍间距", "")), 15, "#", True)) '('大断面柱模柱箍间距
        PrintLine(fn_row, formatStr(getdata(FindValue("B方向竖内楞数量", "")), 15, "#", True)) '('B方向竖内楞数量
        PrintLine(fn_row, formatStr(getdata(FindValue("H方向竖内楞数量", "")), 15, "#", True)) '('H方向竖内楞数量

        ' A constant 0 line comes first, then SecondBeam appends its own lines to the same open
        ' file number before the bolt fields.
        PrintLine(fn_row, formatStr("0", 15, "#", True)) '('竖内楞为并排或双排一起计算
        SecondBeam(fn_row, False) '次龙骨

        PrintLine(fn_row, formatStr(getdata(FindValue("柱截面宽度B方向对拉螺栓", "")), 15, "#", True))  '('柱截面宽度B方向对拉螺栓
        PrintLine(fn_row, formatStr(getdata(FindValue("柱截面高度H方向对拉螺栓", "")), 15, "#", True))  '('柱截面高度H方向对拉螺栓
        PrintLine(fn_row, formatStr(getdata(FindValue("大断面柱对拉螺栓直径", "")), 15, "#", True)) '('大断面柱对拉螺栓直径
        PrintLine(fn_row, formatStr(getdata(FindValue("大断面柱侧模面板材料", "")), 15, "#", True)) '('大断面柱侧模面板材料
        PrintLine(fn_row, formatStr(getdata(FindValue("大断面柱小钢模", "")), 15, "#", True)) '('大断面柱小钢模
        ' Each mode flag is 0 for "软件自动调整" and 1 otherwise, followed by its spacing string padded
        ' to width 99 instead of 15.
        If getdata(FindValue("B方向螺栓间距调整", "")) = "软件自动调整" Then
            PrintLine(fn_row, formatStr("0", 15, "#", True))
        Else
            PrintLine(fn_row, formatStr("1", 15, "#", True))
        End If
        PrintLine(fn_row, formatStr(mstrDisB, 99, "#", True)) '('B方向螺栓间距调整值
        If getdata(FindValue("H方向螺栓间距调整", "")) = "软件自动调整" Then
            PrintLine(fn_row, formatStr("0", 15, "#", True))
        Else
            PrintLine(fn_row, formatStr("1", 15, "#", True))
        End If
        PrintLine(fn_row, formatStr(mstrDisH, 99, "#", True)) '('H方向螺栓间距调整值

        ' FindValue returns -1 when an item is absent. In that case seven fixed defaults are
        ' written in place of the concrete pressure inputs, and the sixth line is 1.00 in both
        ' branches.
        If FindValue("侧压力计算位置到顶面的高度", "") <> -1 Then
            PrintLine(fn_row, formatStr(getdata(FindValue("混凝土的重力密度", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("混凝土的初凝时间", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("混凝土的入模温度", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("混凝土的浇筑速度", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("侧压力计算位置到顶面的高度", "")), 15, "#", True))
            PrintLine(fn_row, "1.00###########")
            PrintLine(fn_row, formatStr(getdata(FindValue("混凝土坍落度影响修正系数", "")), 15, "#", True))
        Else
            PrintLine(fn_row, "24.00##########")
            PrintLine(fn_row, "3.00###########")
            PrintLine(fn_row, "20.0###########")
            PrintLine(fn_row, "2.50###########")
            PrintLine(fn_row, "3.00###########")
            PrintLine(fn_row, "1.00###########")
            PrintLine(fn_row, "0.85###########")
        End If

        ' When the panel thickness item is absent, fixed defaults replace all seven material
        ' values, so the line count stays the same.
        If FindValue("材料选择面板的厚度", "") <> -1 Then
            PrintLine(fn_row, formatStr(getdata(FindValue("材料选择面板的厚度", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("材料选择面板剪切强度设计值", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("材料选择面板抗弯强度设计值", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("材料选择面板的弹性模量", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("材料选择木方抗剪强度设计值", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("材料选择木方抗弯强度设计值", "")), 15, "#", True))
            PrintLine(fn_row, formatStr(getdata(FindValue("材料选择木方的弹性模量", "")), 15, "#", True))
        Else
            PrintLine(fn_row, "15.00##########")
            PrintLine(fn_row, "1.40###########")
            PrintLine(fn_row, "17.0###########")
            PrintLine(fn_row, "9000###########")
            PrintLine(fn_row, "1.70###########")
            PrintLine(fn_row, "17.0###########")
            PrintLine(fn_row, "9000###########")
        End If

        PrintLine(fn_row, formatStr(getdata(FindValue("柱模板面板计算方式", "")), 15, "#", True))
        PrintLine(fn_row, formatStr(getdata(FindValue("大柱模板面板静荷载分项系数", "")), 15, "#", True))
        PrintLine(fn_row, formatStr(getdata(FindValue("大柱模板面板活荷载分项系数", "")), 15, "#", True))
        PrintLine(fn_row, formatStr(getdata(FindValue("结构重要性系数", "")), 15, "#", True))
        ' Besides being written, the importance factor is also stored in the global gfImp_XiShu as
        ' a side effect.
        gfImp_XiShu = CSng(c2dbl(getdata(FindValue("结构重要性系数", ""))))

        FileClose(fn_row)

        Exit Function
Err_Handle:
        MsgBox(Err.Description)
        SaveDataToFile = False
        FileClose(fn_row)
    End Function

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click

        Call frmMatterSelect.ShowMe()

    End Sub

    ''' <summary>
    ''' The handler is detached while the radio is synced to m_fLiveL_XiShu, so this programmatic
    ''' change does not run RadioGroup1_SelectedIndexChanged, which would close the popup just
    ''' opened. A value of 1.4 selects index 0, and any other value selects index 1.
    ''' </summary>
    Private Sub PopupContainerEdit1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit1.Popup

        RemoveHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
        If m_fLiveL_XiShu = 1.4 Then RadioGroup1.SelectedIndex = 0 Else RadioGroup1.SelectedIndex = 1
        AddHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Index 0 sets 1.4 and any other index sets 1.3, then the popup closes.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged

        '获取计算参数中其他选项,给activexctrl赋值
        If RadioGroup1.SelectedIndex = 0 Then m_fLiveL_XiShu = 1.4 Else m_fLiveL_XiShu = 1.3
        PopupContainerEdit1.ClosePopup()

    End Sub

    ''' <summary>
    ''' For example, mode "A", count 3 and B 600 give "A,3,600", which is later passed to the B
    ''' spacing dialog.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged

        mstrParamB = ButtonEdit3.Text + "," + SpinEdit1.Text + "," + TextEdit1.Text

        DrawWMFPic()

    End Sub

    Private Sub SpinEdit2_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit2.EditValueChanged

        DrawWMFPic()

    End Sub

    Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged

        DrawWMFPic()

    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged

        mstrParamH = ButtonEdit5.Text + "," + SpinEdit4.Text + "," + TextEdit4.Text

        DrawWMFPic()

    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged

        mstrParamB = ButtonEdit3.Text + "," + SpinEdit1.Text + "," + TextEdit1.Text

        DrawWMFPic()

    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged

        mstrParamH = ButtonEdit5.Text + "," + SpinEdit4.Text + "," + TextEdit4.Text

        DrawWMFPic()

    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        DrawWMFPic()

    End Sub

    ''' <summary>
    ''' Picking an option closes its popup right away.
    ''' </summary>
    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged

        PopupContainerEdit2.ClosePopup()

    End Sub

    Private Sub PopupContainerEdit4_EditValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles PopupContainerEdit4.EditValueChanged

        DrawWMFPic()

    End Sub

    ''' <summary>
    ''' Both boxes are enabled first. Index 0 fixes them at 1.30/1.50 and index 1 at 1.20/1.40, each
    ''' locked; any other index leaves the current values editable.
    ''' </summary>
    Private Sub Combo_Load_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged

        TDeadLoad.Enabled = True
        TLiveLoad.Enabled = True
        If Combo_Load.SelectedIndex = 0 Then
            TDeadLoad.Text = "1.30" '架体静载分项系数
            TLiveLoad.Text = "1.50" '架体活载分项系数
            TDeadLoad.Enabled = False
            TLiveLoad.Enabled = False
        ElseIf Combo_Load.SelectedIndex = 1 Then
            TDeadLoad.Text = "1.20" '架体静载分项系数
            TLiveLoad.Text = "1.40" '架体活载分项系数
            TDeadLoad.Enabled = False
            TLiveLoad.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' All seven inputs are disabled first, then one group is enabled. Index 0 enables
    ''' ComboBoxEdit1 and TextEdit8, index 1 enables TextEdit7 and TextEdit5, and any other index,
    ''' including -1, enables TextEdit13, TextEdit14 and TextEdit9.
    ''' </summary>
    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged

        ComboBoxEdit1.Enabled = False
        TextEdit8.Enabled = False
        TextEdit7.Enabled = False
        TextEdit5.Enabled = False
        TextEdit13.Enabled = False
        TextEdit14.Enabled = False
        TextEdit9.Enabled = False

        If ComboBoxEdit6.SelectedIndex = 0 Then
            ComboBoxEdit1.Enabled = True
            TextEdit8.Enabled = True
        ElseIf ComboBoxEdit6.SelectedIndex = 1 Then
            TextEdit7.Enabled = True
            TextEdit5.Enabled = True
        Else
            TextEdit13.Enabled = True
            TextEdit14.Enabled = True
            TextEdit9.Enabled = True

        End If

    End Sub

End Class
