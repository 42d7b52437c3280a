' Writes the beam formwork support inputs, looked up by property name through FindValue and
' getdata, to CAL_TPANKOUBEAMNEW.DAT in the CFG folder with one value per line. It also drives the
' form controls that feed those properties. The file has a fixed line order: the header values,
' then the MainBeam block, the spacing option and spacing string, the wind and foundation groups
' (with defaults when their properties are absent), the SecondBeam block, and finally the slab
' fields. The event handlers keep the shared strings mstrParam and mstrDis in step, exchange
' values with dialogs through gstrReturnVal, and redraw the preview with DrawWMFPic.
Partial Public Class frmPanKouBeamGZ2021
    Inherits BaseForm

    ''' <summary>
    ''' 写数据到文件CAL_TPANKOUBEAMNEW.DAT中
    ''' </summary>
    Private Function SaveDataToFile() As Boolean

        ' Any runtime error jumps to local_error, which shows the message, returns False and
        ' closes handle i.
        On Error GoTo local_error

        Dim i As Integer
        Dim strPath As String
        Dim strDis As String

        strPath = getCFGPath()
        ' An empty path means the CFG folder is not installed, so the function returns its default
        ' False without opening any file.
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Exit Function
        End If

        ' The result is set to True before writing, so the normal Exit Function path reports
        ' success and only the error handler resets it.
        SaveDataToFile = True

        ' FreeFile gives an unused file number. MainBeam and SecondBeam receive the same number,
        ' so they write their lines into this open file at their point in the sequence.
        i = FreeFile()

        ' OpenMode.Output truncates an existing file, so each save rewrites the whole file.
        FileOpen(i, strPath & "CAL_TPANKOUBEAMNEW.DAT", OpenMode.Output)

        ' The reader matches values by line position, so adding, removing or reordering any
        ' PrintLine shifts every later value.
        PrintLine(i, getdata(FindValue("盘扣式规范选择", "")))
        PrintLine(i, getdata(FindValue("盘扣式结构重要性系数", "")))
        PrintLine(i, getdata(FindValue("盘扣式承载力设计值调整系数", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆钢管材质", "")))
        PrintLine(i, getdata(FindValue("盘扣式横杆钢管材质", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆钢管外径", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆钢管壁厚", "")))
        PrintLine(i, getdata(FindValue("盘扣式横杆钢管外径", "")))
        PrintLine(i, getdata(FindValue("盘扣式横杆钢管壁厚", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆计算长度修正系数", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆顶层步距修正系数", "")))

        PrintLine(i, getdata(FindValue("盘扣式双槽钢托梁型号1", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))
        PrintLine(i, getdata(FindValue("盘扣式支架跨数", "")))
        PrintLine(i, getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度", "")))
        PrintLine(i, getdata(FindValue("盘扣式堆放荷载", "")))
        PrintLine(i, getdata(FindValue("盘扣式钢管强度折减系数1", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆梁跨度方向间距1", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁底支撑木方间距1", "")))
        ' The stored option is written with 7 added, so 0 becomes 7 and 2 becomes 9. Val returns 0
        ' for non-numeric text, so that case writes 7. DrawWMFPic uses the same +7 offset on the
        ' combo index.
        PrintLine(i, Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) + 7)
        PrintLine(i, getdata(FindValue("盘扣式脚手架步距1", "")))
        PrintLine(i, getdata(FindValue("盘扣式脚手架顶层步距1", "")))
        PrintLine(i, getdata(FindValue("盘扣式脚手架搭设高度1", "")))
        PrintLine(i, getdata(FindValue("盘扣式脚手架搭设宽度1", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆伸出长度1", "")))
        PrintLine(i, getdata(FindValue("盘扣式模板自重1", "")))
        PrintLine(i, getdata(FindValue("盘扣式混凝土和钢筋自重1", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁载面宽度1", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁载面高度1", "")))
        ' A literal value that keeps this line position filled.
        PrintLine(i, "0")
        PrintLine(i, getdata(FindValue("盘扣式施工均布荷载标准值1", "")))
        PrintLine(i, getdata(FindValue("盘扣式立杆钢管类型1", "")))
        PrintLine(i, getdata(FindValue("盘扣式横杆钢管类型1", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁底承重立杆根数", "")))
        PrintLine(i, getdata(FindValue("盘扣式面板厚度", "")))
        PrintLine(i, getdata(FindValue("盘扣式面板剪切强度", "")))
        PrintLine(i, getdata(FindValue("盘扣式面板抗弯强度", "")))
        PrintLine(i, getdata(FindValue("盘扣式面板弹性模量", "")))
        PrintLine(i, getdata(FindValue("盘扣式木方剪切强度", "")))
        PrintLine(i, getdata(FindValue("盘扣式木方抗弯强度", "")))
        PrintLine(i, getdata(FindValue("盘扣式木方弹性模量", "")))

        ' MainBeam appends its own block here, so its lines sit between the header values and the
        ' spacing option.
        MainBeam(i, False)

        ' strDis starts as mstrDis and is chosen again below according to the spacing mode.
        strDis = mstrDis

        ' In automatic mode the spacing string comes from mstrDisSave; in the other mode it comes
        ' from mstrDis.
        If getdata(FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            PrintLine(i, "1")
            strDis = mstrDisSave

        Else
            PrintLine(i, "1")
            strDis = mstrDis

        End If

        PrintLine(i, getdata(FindValue("盘扣式梁底次龙骨根数", "")))

        ' When the option value is 2, an empty line is written in place of the spacing string, so
        ' the line count stays the same.
        If Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) = 2 Then
            PrintLine(i, "")
        Else
            PrintLine(i, strDis)
        End If
        PrintLine(i, getdata(FindValue("盘扣式梁模板支架楼板荷载计算方式", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁支撑梁两侧的楼板厚度", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁支撑梁两侧的楼板计算长度", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁两侧板底横距", "")))
        PrintLine(i, getdata(FindValue("盘扣式梁两侧板底纵距", "")))
        PrintLine(i, "0")

        ' FindValue returns -1 when the property is not on the form; in that case a default of "1"
        ' takes this line.
        If Not FindValue("盘扣式木方计算方法2", "") = -1 Then
            PrintLine(i, getdata(FindValue("盘扣式木方计算方法2", "")))

        Else
            PrintLine(i, "1")


        End If


        '如果没有填属性，采用默认

        If FindValue("盘扣式基本风压", "") = -1 Then
            ' Only the presence of 基本风压 is tested. If it is missing, four default lines are
            ' written. If it is present, all four wind properties are read, including 是否计算风载.
            PrintLine(i, "1")
            PrintLine(i, "0.2")
            PrintLine(i, "0.24")
            PrintLine(i, "1.2")
        Else
            PrintLine(i, getdata(FindValue("盘扣式是否计算风载", "")))
            PrintLine(i, getdata(FindValue("盘扣式基本风压", "")))
            PrintLine(i, getdata(FindValue("盘扣式风荷载体型系数", "")))
            PrintLine(i, getdata(FindValue("盘扣式风荷载高度变化系数", "")))
        End If
        ' The foundation group follows the same rule, keyed on 支架是否算地基, with four default lines
        ' when that property is absent.
        If FindValue("盘扣式支架是否算地基", "") = -1 Then
            PrintLine(i, "0")       '脚手架是否算地基
            PrintLine(i, "170")
            PrintLine(i, "0.25")
            PrintLine(i, "0.4")     '地基承载力调整系数
        Else
            PrintLine(i, getdata(FindValue("盘扣式支架是否算地基", "")))       '脚手架是否算地基
            PrintLine(i, getdata(FindValue("盘扣式支架地基承载力标准值", "")))
            PrintLine(i, getdata(FindValue("盘扣式支架基础底面面积", "")))
            PrintLine(i, getdata(FindValue("盘扣式支架脚手架地基承载力调整系数", "")))     '地基承载力调整系数
        End If


        ' After this line SecondBeam appends the second beam's block through the same handle,
        ' ahead of the slab lines.
        PrintLine(i, getdata(FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1", "")))
        '拷贝第二道梁工况的参数
        SecondBeam(i, False)

        ' Each slab value goes through formatStr with width 15 and "#", in the same way for all
        ' eight lines.
        PrintLine(i, formatStr(getdata(FindValue("支架是否算楼板", "")), 15, "#", True))
        ' The stored steel grade is written plus one, so a stored 0 is written as 1.
        PrintLine(i, formatStr(CStr(Val(getdata(FindValue("钢筋级别", ""))) + 1), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True))


        ' The file is closed on success here; the error path closes it at local_error.
        FileClose(i)

        Exit Function
local_error:

        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(i)

        Exit Function

    End Function
    ''' <summary>
    ''' Only the button at index 1 opens the load parameter dialog.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub


    ''' <summary>
    ''' The picker calls this back. PopupContainerEdit7 is updated only when gstrReturnVal is
    ''' non-empty, and the global is then cleared so a later read cannot pick up this value.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then PopupContainerEdit7.Text = gstrReturnVal
        PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""
    End Sub

    ''' <summary>
    ''' Same callback pattern as TuoLangMatter, but for PopupContainerEdit5.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then PopupContainerEdit5.Text = gstrReturnVal
        PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""
    End Sub
    ''' <summary>
    ''' Builds the bmp folder path, appending "bmp\" when the application path already ends in a
    ''' backslash and "/bmp/" otherwise.
    ''' </summary>
    Private Sub loadpic()
        Dim strpath As String
        strpath = app.path

        If Strings.Right(strpath, 1) = "\" Then
            strpath = strpath & "bmp\"
        Else
            strpath = strpath & "/bmp/"
        End If
    End Sub
    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub


    ''' <summary>
    ''' gstrReturnVal is cleared before the modal table dialog, so the edit is updated only with a
    ''' value the dialog set.
    ''' </summary>
    Private Sub ButtonEdit6_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then ButtonEdit6.Text = gstrReturnVal

        gstrReturnVal = ""
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim Index As Integer

        Dim strpath As String
        strpath = app.path

        If Strings.Right(strpath, 1) = "\" Then
            strpath = strpath & "bmp\"
        Else
            strpath = strpath & "/bmp/"
        End If

        ' Index 0 and index 1 enable the spacing controls and reset ButtonEdit7 to automatic mode.
        ' Any other index, including -1, disables the spacing controls and enables ComboBoxEdit3.
        Index = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True
        Select Case Index
            Case 0
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = False
                PopupContainerEdit6.Enabled = False
                ButtonEdit7.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                ' Only the mode text inside mstrParam is replaced, so its other comma-separated
                ' fields are kept.
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                ComboBoxEdit3.Enabled = False
            Case 1
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ButtonEdit4.Enabled = False
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = True
                PopupContainerEdit6.Enabled = True
                ButtonEdit7.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                ComboBoxEdit3.Enabled = False
            Case Else
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True
                SpinEdit3.Enabled = False
                SpinEdit4.Enabled = False
                PopupContainerEdit6.Enabled = False
                ButtonEdit7.Enabled = False
                ComboBoxEdit3.Enabled = True

        End Select

        ' The preview is redrawn after every change of support type.
        DrawWMFPic()
        PictureEdit1.Refresh()

    End Sub
    Private Sub ButtonEdit7_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim Index As Integer
        ' The index is offset by 7, so no selection (-1) gives 6 and sets the fourth field of
        ' mstrParam to 1, while index 0 gives 7 and sets it to 0. mstrParam has the form
        ' mode,spacing,TextEdit14,flag.
        Index = ComboBoxEdit2.SelectedIndex
        Index = Index + 7
        If Index = 6 Then
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",1"
        Else

            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",0"
        End If

        ' Form data is updated before the adjust dialog opens. The dialog receives the raw combo
        ' index (Index - 7) and TextEdit14 multiplied by 1000, for example 0.8 becomes 800.
        UpdateData(True, Me)
        frmSuportDisAdjustNew.ShowMe2((Index - 7), c2dbl(TextEdit23.Text), SpinEdit3.Text, c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True)

        ' The dialog returns a comma list in gstrReturnVal and the spacing string in
        ' gstrReturnVal1. Its second field is copied into SpinEdit3 only in manual mode, and both
        ' globals are cleared afterwards.
        If gstrReturnVal <> "" Then
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If

            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If

        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub
    Private Sub DrawWMFPic()
        ' With Resume Next, a failed load or draw leaves the current picture in place.
        On Error Resume Next
        Dim lngType As Long
        Dim xType As Integer
        Dim strInput As String, strPath As String
        ' Index 2 shows the fixed bitmap pk_bmp.bmp. The previous image is disposed only when it
        ' is a different object.
        If ComboBoxEdit2.SelectedIndex = 2 Then
            strPath = app.path
            If Strings.Right(strPath, 1) = "\" Then
                strPath = strPath & "bmp\"
            Else
                strPath = strPath & "/bmp/"
            End If
            Dim oldBmp As System.Drawing.Image = PictureEdit1.Image
            PictureEdit1.Image = System.Drawing.Bitmap.FromFile(strPath & "pk_bmp.bmp")
            If oldBmp IsNot Nothing AndAlso oldBmp IsNot PictureEdit1.Image Then oldBmp.Dispose()
            Exit Sub
        End If
        lngType = 0

        ' DRAWOUT receives a folder path that always ends with a backslash.
        strPath = app.path
        If Strings.Right(strPath, 1) <> "\" Then
            strPath = strPath & "\"
        End If


        ' The fields are joined with ";" in a fixed order that DRAWOUT reads by position.
        strInput = ButtonEdit3.Text
        strInput = strInput & ";" & TextEdit23.Text
        strInput = strInput & ";" & ButtonEdit4.Text
        xType = ComboBoxEdit2.SelectedIndex + 7
        ' The offset type is clamped to at least 7, so no selection (-1) draws as index 0.
        If xType < 7 Then xType = 7
        strInput = strInput & ";" & CStr(xType)
        strInput = strInput & ";" & ButtonEdit5.Text
        strInput = strInput & ";" & TextEdit9.Text

        strInput = strInput & ";" & TextEdit14.Text
        strInput = strInput & ";" & TextEdit15.Text
        strInput = strInput & ";" & "60"
        strInput = strInput & ";" & "80"
        strInput = strInput & ";" & SpinEdit3.Text
        strInput = strInput & ";" & SpinEdit4.Text

        If ButtonEdit7.Text = "软件自动调整" Then
            strInput = strInput & ";" & "1"
        Else
            strInput = strInput & ";" & "1"
        End If
        strInput = strInput & ";" & mstrDis

        strInput = strInput & ";" & CStr(FrmTopMatterSel1.RadioGroup1.SelectedIndex)
        strInput = strInput & ";" & CStr(FrmSecondMatterSel1.RadioGroup1.SelectedIndex)
        strInput = strInput & ";" & "0"

        ' After DRAWOUT runs, the WMF is loaded only if the file exists.
        MdiMain.DRAWOUT(7, strInput, (strPath))


        If Dir$(strPath & "yCAL_BEAM_H.WMF") <> "" Then
            Dim oldImage As System.Drawing.Image = PictureEdit1.Image
            ' The bytes are read first, so the image does not keep the WMF file open and the next
            ' DRAWOUT can overwrite it.
            PictureEdit1.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(strPath & "yCAL_BEAM_H.WMF")))
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureEdit1.Image Then oldImage.Dispose()
        End If


    End Sub
    ''' <summary>
    ''' If SpinEdit3 no longer matches the spacing field stored in mstrParam, the mode falls back to
    ''' automatic adjustment.
    ''' </summary>
    Private Sub SpinEdit3_Leave(sender As Object, e As EventArgs) Handles SpinEdit3.Leave
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub


    Private Sub TextEdit23_Leave(sender As Object, e As EventArgs) Handles TextEdit23.Leave
    End Sub

    ''' <summary>
    ''' Each edit that feeds the input string redraws the preview when its value changes.
    ''' </summary>
    Private Sub ButtonEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit3.EditValueChanged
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

    Private Sub ButtonEdit5_EditValueChanged(sender As Object, e As EventArgs) Handles ButtonEdit5.EditValueChanged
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
End Class
