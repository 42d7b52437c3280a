' Writes the column formwork calculation inputs to CAL_TCol.DAT as a fixed sequence of padded
' lines, and keeps the form's popups, load coefficients and drawing in step with the editors.
' SaveDataToFile reads each value through FindValue and getdata, falls back to literal defaults
' when some groups are absent, and hands the open file to SecondBeam partway through. It also sets
' gfImp_XiShu as a side effect. The edit handlers rebuild the mstrParamB and mstrParamH strings
' and call DrawWMFPic, so the picture follows every change.
Option Explicit On
Partial Public Class frmPoleKCal
    Inherits SGJSnet.BaseForm


    ''' <summary>
    ''' Copies a selection returned through gstrReturnVal into PopupContainerEdit4 and closes its
    ''' popup; an empty value leaves the editor unchanged. The global is cleared on every call, so a
    ''' later call cannot reuse an old selection.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit4.Text = gstrReturnVal
            PopupContainerEdit4.ClosePopup()
        End If
        gstrReturnVal = ""
    End Sub

    ''' <summary>
    ''' Returns False without creating the file when no CFG path is found, and also when any runtime
    ''' error occurs. The file has no keys, so each line's position is its meaning; adding, removing
    ''' or reordering lines shifts every later value.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo L0

        Dim i As Integer, fq As Double

        Dim strTemp As String

        Dim strDatFilePath As String

        strDatFilePath = getCFGPath()
        If strDatFilePath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If


        ' Success is set before the file is opened, and the error handler overwrites it with
        ' False.
        SaveDataToFile = True

        i = FreeFile()
        ' OpenMode.Output creates or truncates the file, so each save replaces the whole content.
        FileOpen(i, strDatFilePath + "CAL_TCol.DAT", OpenMode.Output)
        PrintLine(i, formatStr(getdata(FindValue("柱截面宽度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("柱截面高度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("柱计算长度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("新浇混凝土", "")), 15, "#", True))

        ' Val turns non-numeric text into 0. For example, width 400 and height 250 give fq = 400,
        ' which is over 300, so the first line is written; 300 and 200 give 300, which is not over
        ' 300, so the second line is written. Exactly one line is written either way, which keeps
        ' the later positions fixed.
        fq = Max(Val(getdata(FindValue("柱截面宽度", ""))), _
                Val(getdata(FindValue("柱截面高度", ""))))
        If fq > 300 Then
            PrintLine(i, formatStr(getdata(FindValue("倾倒混凝土", "")), 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("振捣混凝土", "")), 15, "#", True))
        End If
        PrintLine(i, formatStr(getdata(FindValue("柱箍材料", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("截面类型", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("柱箍宽度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("柱箍高度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("柱箍厚度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("大断面柱模柱箍间距", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("B方向竖内楞数量", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("H方向竖内楞数量", "")), 15, "#", True))
        ' A constant 0 fills this slot on every save.
        PrintLine(i, formatStr("0", 15, "#", True))


        '保存二道梁信息
        SecondBeam(i, False)


        PrintLine(i, formatStr(getdata(FindValue("柱截面宽度B方向对拉螺栓", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("柱截面高度H方向对拉螺栓", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("大断面柱对拉螺栓直径", "")), 15, "#", True))

        PrintLine(i, formatStr(getdata(FindValue("大断面柱侧模面板材料", "")), 15, "#", True))

        PrintLine(i, formatStr(getdata(FindValue("大断面柱小钢模", "")), 15, "#", True))

        '大断面柱b独有的

        If getdata(FindValue("B方向螺栓间距调整", "")) = "软件自动调整" Then
            PrintLine(i, formatStr("0", 15, "#", True))
        Else
            PrintLine(i, formatStr("1", 15, "#", True))
        End If
        PrintLine(i, formatStr(mstrDisB, 99, "#", True))

        If getdata(FindValue("H方向螺栓间距调整", "")) = "软件自动调整" Then
            PrintLine(i, formatStr("0", 15, "#", True))
        Else
            PrintLine(i, formatStr("1", 15, "#", True))
        End If
        PrintLine(i, formatStr(mstrDisH, 99, "#", True))

        ' FindValue returns -1 when the row is missing. In that case seven literal lines are
        ' written, so the later lines keep their positions.
        If FindValue("侧压力计算位置到顶面的高度", "") <> -1 Then
            PrintLine(i, formatStr(getdata(FindValue("混凝土的重力密度", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("混凝土的初凝时间", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("混凝土的入模温度", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("混凝土的浇筑速度", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("侧压力计算位置到顶面的高度", "")), 15, "#", True))

            ' This 1.00 line is written in both branches.
            PrintLine(i, "1.00###########")
            PrintLine(i, formatStr(getdata(FindValue("混凝土坍落度影响修正系数", "")), 15, "#", True))
        Else
            ' The literal defaults are already padded with # to the same 15-character width passed
            ' to formatStr.
            PrintLine(i, "24.00##########")
            PrintLine(i, "3.00###########")
            PrintLine(i, "20.0###########")
            PrintLine(i, "2.50###########")
            PrintLine(i, "3.00###########")

            PrintLine(i, "1.00###########")
            PrintLine(i, "0.85###########")

        End If

        '第二批  。
        If FindValue("材料选择面板的厚度", "") <> -1 Then
            PrintLine(i, formatStr(getdata(FindValue("材料选择面板的厚度", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("材料选择面板剪切强度设计值", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("材料选择面板抗弯强度设计值", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("材料选择面板的弹性模量", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("材料选择木方抗剪强度设计值", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("材料选择木方抗弯强度设计值", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("材料选择木方的弹性模量", "")), 15, "#", True))
        Else
            PrintLine(i, "15.00##########")
            PrintLine(i, "1.40###########")
            PrintLine(i, "17.0###########")
            PrintLine(i, "9000###########")
            PrintLine(i, "1.70###########")
            PrintLine(i, "17.0###########")
            PrintLine(i, "9000###########")
        End If

        PrintLine(i, formatStr(getdata(FindValue("柱模板面板计算方式", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("大柱模板面板静荷载分项系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("大柱模板面板活荷载分项系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("结构重要性系数", "")), 15, "#", True))

        ' The importance coefficient is both written to the file and stored in the global
        ' gfImp_XiShu, so a later calculation can read it without going back to the grid.
        gfImp_XiShu = c2dbl(getdata(FindValue("结构重要性系数", "")))

        FileClose(i)


        Exit Function
L0:
        ' FileClose runs here as well, so the file number is released after a mid-write failure.
        ' The file may be left partly written.
        MsgBox(Err.Description)
        SaveDataToFile = False
        FileClose(i)
    End Function

    Private Sub SimpleButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton4.Click
        frmMatterSelect.ShowMe()
    End Sub

    ''' <summary>
    ''' The handler is detached while the radio button is preset from m_fLiveL_XiShu. Otherwise
    ''' setting SelectedIndex would run RadioGroup1_SelectedIndexChanged, which reassigns the
    ''' coefficient and closes the popup that is just opening. Index 0 is chosen only when the value
    ''' is exactly 1.4.
    ''' </summary>
    Private Sub PopupContainerEdit1_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit1.Popup
        RemoveHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
        If m_fLiveL_XiShu = 1.4 Then
            RadioGroup1.SelectedIndex = 0
        Else
            RadioGroup1.SelectedIndex = 1

        End If
        AddHandler RadioGroup1.SelectedIndexChanged, AddressOf RadioGroup1_SelectedIndexChanged
    End Sub

    Private Sub RadioGroup1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup1.SelectedIndexChanged
        ' Index 0 maps to 1.4 and any other index maps to 1.3, the same pair the popup handler
        ' reads back.
        If RadioGroup1.SelectedIndex = 0 Then
            m_fLiveL_XiShu = 1.4
        Else
            m_fLiveL_XiShu = 1.3

        End If
        PopupContainerEdit1.ClosePopup()

    End Sub

    Private Sub SpinEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit1.EditValueChanged
        ' Joins three editors with commas; for example "X", "4" and "150" give "X,4,150".
        ' TextEdit1_EditValueChanged rebuilds the same string, so either edit keeps it current
        ' before the redraw.
        mstrParamB = ButtonEdit3.Text + "," + SpinEdit1.Text + "," + TextEdit1.Text

        DrawWMFPic()
    End Sub

    Private Sub SpinEdit2_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit2.EditValueChanged
        DrawWMFPic()

    End Sub

    Private Sub SpinEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        ' Same layout for the H direction, which TextEdit4_EditValueChanged also rebuilds.
        mstrParamH = ButtonEdit5.Text + "," + SpinEdit4.Text + "," + TextEdit4.Text
        DrawWMFPic()
    End Sub

    Private Sub TextEdit1_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit1.EditValueChanged
        mstrParamB = ButtonEdit3.Text + "," + SpinEdit1.Text + "," + TextEdit1.Text
        DrawWMFPic()
    End Sub

    Private Sub TextEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit4.EditValueChanged
        mstrParamH = ButtonEdit5.Text + "," + SpinEdit4.Text + "," + TextEdit4.Text
        DrawWMFPic()
    End Sub

    Private Sub TextEdit5_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        DrawWMFPic()
    End Sub


    Private Sub RadioGroup2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioGroup2.SelectedIndexChanged
        PopupContainerEdit2.ClosePopup()
    End Sub

    Private Sub PopupContainerEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit4.EditValueChanged

        DrawWMFPic()
    End Sub

    Private Sub Combo_Load_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo_Load.SelectedIndexChanged
        ' Both fields are re-enabled first, so any index other than 0 or 1 leaves them editable
        ' with their current text. Indexes 0 and 1 fill in fixed coefficient pairs and lock the
        ' fields.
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
End Class
