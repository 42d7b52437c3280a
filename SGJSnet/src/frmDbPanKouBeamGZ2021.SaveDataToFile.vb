' Writes the pan-buckle beam formwork support inputs to a positional data file, and keeps the
' beam-section preview and the spacing controls in step with the user's choices. SaveDataToFile
' reads named entries from Data and writes one per line, calling MainBeam and SecondBeam partway
' through, and writes either mstrDisSave or mstrDis as the spacing list. ButtonEdit7 and the
' spacing dialog fill mstrParam and mstrDis. DrawWMFPic packs controls and mstrDis into a
' semicolon list for MdiMain.DRAWOUT and then shows the resulting WMF. Dialog results arrive
' through the shared gstrReturnVal, which each handler clears after reading so a later dialog
' doesn't pick up a stale value.
Imports DevExpress.XtraEditors

Partial Public Class frmDbPanKouBeamGZ2021
    Inherits BaseForm
#Region "单跨盘扣式梁模板支撑架(执行规范GB51127-2016)"
    ''' <summary>
    ''' Returns False when no CFG path is found or when any step raises an error. In the error case
    ''' the L0 handler shows the error text and closes the file number.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo L0
        Dim path As String = getCFGPath()
        If path = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If

        ' Set before writing starts, so once writing begins only the error handler can turn the
        ' result to False.
        SaveDataToFile = True '文件保存成功

        Dim fnum As Integer
        fnum = FreeFile()

        ' Output mode replaces any earlier CAL_TPANKOUBEAMNEW.DAT in the CFG folder. Values are
        ' written one per line with no labels, so the order of the PrintLine calls is the layout:
        ' adding, removing or moving a line shifts every later value. The trailing numbers in the
        ' comments are not a reliable index.
        FileOpen(fnum, path & "CAL_TPANKOUBEAMNEW.DAT", OpenMode.Output)   '打开文件
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式规范选择", "")))           '1
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式结构重要性系数", "")))          '2
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式承载力设计值调整系数", "")))           '3
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式立杆钢管材质", "")))                 '4
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式横杆钢管材质", "")))                  '5
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式立杆钢管外径", "")))                 '6
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式立杆钢管壁厚", "")))                   '7
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式横杆钢管外径", "")))                 '6
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式横杆钢管壁厚", "")))                   '7
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式立杆计算长度修正系数", "")))           '8
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式立杆顶层步距修正系数", "")))           '9
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式双槽钢托梁型号1", "")))           '10
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁底支撑龙骨长度", "")))           '11
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁底支撑龙骨长度", "")))           '11
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式支架跨数", "")))                      '13  2
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式顶部竖向栏杆围挡的高度", "")))       '14  2
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式堆放荷载", "")))                      '15  2
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式钢管强度折减系数1", "")))             '16  1
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式立杆梁跨度方向间距1", "")))           '17  1
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁底支撑木方间距1", "")))           '18  1
        ' The stored choice is offset by 7 before writing, so a stored 0 is written as 7 and a 1
        ' as 8. Val turns a missing or non-numeric value into 0, which gives 7. The same +7 offset
        ' is applied to the layout index in ButtonEdit7 and DrawWMFPic.
        PrintLine(fnum, Val(Data.getdata(Data.FindValue("梁底是否增加承重立杆2", ""))) + 7)           '19
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式脚手架步距1", "")))             '20
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式脚手架顶层步距1", "")))           '21
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式脚手架搭设高度1", "")))                    '22
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式脚手架搭设宽度1", "")))                    '23
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式立杆伸出长度1", "")))                '24
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式模板自重1", "")))                     '25
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式混凝土和钢筋自重1", "")))                     '26
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁载面宽度1", "")))                  '27
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁载面高度1", "")))                  '28
        ' Fixed value that keeps the following lines at their positions.
        PrintLine(fnum, "0")                                                                    '29
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式施工均布荷载标准值1", "")))         '30
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式立杆钢管类型1", "")))            '31
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式横杆钢管类型1", "")))            '32
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁底承重立杆根数", "")))                  '33
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式面板厚度", "")))                  '34
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式面板剪切强度", "")))                  '35
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式面板抗弯强度", "")))                  '36
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式面板弹性模量", "")))                  '37
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式木方剪切强度", "")))                  '36
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式木方抗弯强度", "")))                  '36
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式木方弹性模量", "")))                  '37


        ' MainBeam writes its own lines into the same open file number, so it must run at this
        ' point in the sequence.
        Call MainBeam(fnum, False)
        Dim mstrDis1 As String = mstrDis
        ' Both branches write the same "1". The choice only decides which spacing list goes out
        ' below: mstrDisSave in automatic mode, otherwise mstrDis as returned by the spacing
        ' dialog.
        If Data.getdata(Data.FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then

            PrintLine(fnum, "1")            '64-1 
            mstrDis1 = mstrDisSave

        Else

            PrintLine(fnum, "1")            '64-1      
            mstrDis1 = mstrDis

        End If
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁底次龙骨根数", "")))                  '38
        ' When the raw stored choice is 2 (written above as 9), an empty line takes the spacing
        ' list's place, so the line count stays the same.
        If (Val(Data.getdata(Data.FindValue("梁底是否增加承重立杆2", "")))) = 2 Then
            PrintLine(fnum, "")
        Else
            PrintLine(fnum, mstrDis1)
        End If
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁模板支架楼板荷载计算方式", ""))) '33        
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁支撑梁两侧的楼板厚度", "")))                  '38
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁支撑梁两侧的楼板计算长度", "")))                  '38
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁两侧板底横距", "")))                  '38
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式梁两侧板底纵距", "")))                  '38
        PrintLine(fnum, "0")               '2       
        ' FindValue gives -1 for an entry Data doesn't hold. In that case "1" is written as the
        ' default.
        If Data.FindValue("盘扣式木方计算方法2", "") <> -1 Then
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式木方计算方法2", "")))
        Else
            PrintLine(fnum, "1")
        End If

        ' Whether the basic wind pressure entry exists decides the whole wind block. Without it,
        ' four fixed defaults are written; with it, the wind switch, pressure, shape coefficient
        ' and height coefficient are read. Either way exactly four lines go out.
        If Data.FindValue("盘扣式基本风压", "") = -1 Then
            PrintLine(fnum, "1")            '64-1             
            PrintLine(fnum, "0.2")            '64-1             
            PrintLine(fnum, "0.24")            '64-2
            PrintLine(fnum, "1.2")            '64-3
        Else
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式是否计算风载", "")))            '64-1   
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式基本风压", "")))            '64-2
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式风荷载体型系数", "")))            '64-3
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式风荷载高度变化系数", "")))            '64-4
        End If

        ' Same pattern for the foundation block: a missing entry gives four defaults starting with
        ' "0", otherwise four values are read from Data.
        If Data.FindValue("盘扣式支架是否算地基", "") = -1 Then
            PrintLine(fnum, "0")            '64-1             
            PrintLine(fnum, "170")            '64-1             
            PrintLine(fnum, "0.25")            '64-2
            PrintLine(fnum, "0.4")            '64-3
        Else
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式支架是否算地基", "")))            '64-1   
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式支架地基承载力标准值", "")))            '64-2
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式支架基础底面面积", "")))            '64-3
            PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式支架脚手架地基承载力调整系数", "")))            '64-4
        End If
        PrintLine(fnum, Data.getdata(Data.FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1", "")))

        ' SecondBeam appends its lines to the same file after the support width perpendicular to
        ' the wind.
        Call SecondBeam(fnum, False)

        ' The slab block passes every value through formatStr with the same 15, "#" and True
        ' arguments, unlike the raw lines above.
        PrintLine(fnum, formatStr(Data.getdata(Data.FindValue("支架是否算楼板", "")), 15, "#", True)) '1
        ' The steel grade index is shifted by one, so a stored 0 goes out as 1.
        PrintLine(fnum, formatStr(Val(Data.getdata(Data.FindValue("钢筋级别", ""))) + 1, 15, "#", True)) '2 
        PrintLine(fnum, formatStr(Data.getdata(Data.FindValue("楼板的混凝土号", "")), 15, "#", True)) '3 
        PrintLine(fnum, formatStr(Data.getdata(Data.FindValue("每标准层施工天数", "")), 15, "#", True)) '4 
        PrintLine(fnum, formatStr(Data.getdata(Data.FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True)) '5 每平方米楼板截面的钢筋面积
        PrintLine(fnum, formatStr(Data.getdata(Data.FindValue("计算楼板的宽度", "")), 15, "#", True)) '6 
        PrintLine(fnum, formatStr(Data.getdata(Data.FindValue("计算楼板的厚度", "")), 15, "#", True)) '7 计算楼板的厚度
        PrintLine(fnum, formatStr(Data.getdata(Data.FindValue("计算楼板的跨度", "")), 15, "#", True)) '8 计算楼板的跨度

        FileClose(fnum)

        Exit Function
' By this point FileOpen in Output mode has already created the file, so a partly written file
' stays on disk. Only the False result tells the caller that it is incomplete.
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(fnum)
        Exit Function

    End Function
    ''' <summary>
    ''' Button index 1 of the combo opens the frmHeZaiParam form.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()

        End If
    End Sub
    ''' <summary>
    ''' Copies the value passed back in gstrReturnVal into PopupContainerEdit7 and leaves the text
    ''' unchanged when nothing came back. It then closes the popup and clears the shared value so
    ''' the next consumer starts empty.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
        End If

        PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""
    End Sub
    ''' <summary>
    ''' Same hand-back as TuoLangMatter, but for PopupContainerEdit5.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
        End If

        PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""
    End Sub
    Private Sub loadpic()
        Dim path1 As String
        path1 = app.path()
        ' Appends the bmp folder with exactly one separator, whether or not app.path() ends in a
        ' backslash.
        If Microsoft.VisualBasic.Strings.Right(path1, 1) = "\" Then
            path1 = path1 & "bmp\"
        Else
            path1 = path1 & "\bmp\"
        End If

    End Sub
    Private Sub setControl()

        Wind_JSJ2.CheckEdit1.Visible = True

    End Sub
    Private Sub ButtonEdit6_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick

        ' Cleared before the modal frmTable opens, so a leftover value from another dialog isn't
        ' taken as a pick. An empty result after closing leaves ButtonEdit6 as it was.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""

    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim path As String
        path = app.path()
        If Microsoft.VisualBasic.Strings.Right(path, 1) = "\" Then
            path = path & "bmp\"
        Else
            path = path & "\bmp\"
        End If

        ' Indexes 0 and 1 enable the spacing count and the automatic adjustment. Any other index,
        ' including 2 and -1 for no selection, disables them and enables ComboBoxEdit3 instead.
        Dim nIndex As Integer = ComboBoxEdit2.SelectedIndex

        PopupContainerEdit5.Enabled = True
        If nIndex = 0 Then
            Label63.Text = "梁底支撑龙骨间距(m)"
            ButtonEdit4.Enabled = True
            SpinEdit3.Enabled = True
            SpinEdit4.Enabled = False
            PopupContainerEdit6.Enabled = False
            ButtonEdit7.Enabled = True
            ButtonEdit7.Text = "软件自动调整"
            ' Switching layout forces the spacing mode back to automatic, both in the button text
            ' and in mstrParam, while mstrDis keeps its old list. Replace changes the token
            ' wherever it appears in the string.
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            ComboBoxEdit3.Enabled = False

        ElseIf nIndex = 1 Then
            ' Layout 1 enables SpinEdit4 and PopupContainerEdit6 and disables ButtonEdit4.
            Label63.Text = "梁底支撑顶托梁间距(m)"
            ButtonEdit4.Enabled = False
            SpinEdit3.Enabled = True
            SpinEdit4.Enabled = True
            PopupContainerEdit6.Enabled = True
            ButtonEdit7.Enabled = True
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            ComboBoxEdit3.Enabled = False
        Else
            Label63.Text = "梁底支撑龙骨间距(m)"
            ButtonEdit4.Enabled = True
            SpinEdit3.Enabled = False
            SpinEdit4.Enabled = False
            PopupContainerEdit6.Enabled = False
            ButtonEdit7.Enabled = False
            ComboBoxEdit3.Enabled = True
        End If

        ' Redraws after the enable states change, so the preview matches the new layout.
        DrawWMFPic()

        PictureEdit1.Refresh()
        Exit Sub


    End Sub
    Private Sub ButtonEdit7_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim idx As Integer = ComboBoxEdit2.SelectedIndex
        ' idx is 6 only when nothing is selected (SelectedIndex -1), and only that case ends
        ' mstrParam with flag 1.
        idx = idx + 7 'OutType 对应选择宽度方向间距调整
        If idx = 6 Then
            ' mstrParam has the form "mode,count,width,flag". For example, layout 0 with count 3
            ' and width 0.6 gives "软件自动调整,3,0.6,0".
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",1"
        Else
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",0"
        End If

        Data.UpdateData(True, Me)
        ' The dialog receives the layout index back (idx - 7), TextEdit23 as a number, the count,
        ' TextEdit14 scaled by 1000 (0.6 becomes 600), and the current spacing list and
        ' parameters.
        frmSuportDisAdjustNew.ShowMe2(idx - 7, c2dbl(TextEdit23.Text), SpinEdit3.Text, c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True)
        If gstrReturnVal <> "" Then

            ' The returned string uses the same comma layout: field 1 is the mode and field 2 is
            ' the count. The count is copied back into SpinEdit3 only for a mode other than
            ' automatic.
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If

            mstrParam = gstrReturnVal
            ' The spacing list comes back separately in gstrReturnVal1. mstrDis is what
            ' SaveDataToFile writes in manual mode and what DrawWMFPic draws.
            mstrDis = gstrReturnVal1

        End If

        ' Both shared return values are cleared whether or not the dialog returned anything.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()

    End Sub
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub
    Private Sub DrawWMFPic()
        ' Any error here, such as a missing bitmap, is skipped and the previous preview stays.
        On Error Resume Next
        Dim lng As Long, path As String
        Dim strParam As String, nIndex As Integer
        ' Layout 2 gets no generated drawing; a fixed bitmap from the bmp folder is shown instead.
        If ComboBoxEdit2.SelectedIndex = 2 Then
            path = app.path()
            If Microsoft.VisualBasic.Strings.Right(path, 1) = "\" Then
                path = path & "bmp\"
            Else
                path = path & "\bmp\"
            End If
            SetPreviewImage(path & "pk_bmp.bmp")

        Else
            lng = 0
            path = app.path()
            If Microsoft.VisualBasic.Strings.Right(path, 1) <> "\" Then
                path = path & "\"
            End If

            ' The drawing parameters form a semicolon list read by position, so their order must
            ' not change. "60" and "80" are fixed entries.
            strParam = ButtonEdit3.Text
            strParam = strParam & ";" & TextEdit23.Text
            strParam = strParam & ";" & ButtonEdit4.Text
            nIndex = ComboBoxEdit2.SelectedIndex + 7
            ' Guards the no-selection case: SelectedIndex -1 would give 6, which is raised to 7,
            ' the same value as layout 0.
            If nIndex < 7 Then nIndex = 7
            strParam = strParam & ";" & nIndex
            strParam = strParam & ";" & ButtonEdit5.Text
            strParam = strParam & ";" & TextEdit9.Text
            strParam = strParam & ";" & TextEdit14.Text
            strParam = strParam & ";" & TextEdit15.Text
            strParam = strParam & ";" & "60"
            strParam = strParam & ";" & "80"
            strParam = strParam & ";" & SpinEdit3.Text


            strParam = strParam & ";" & SpinEdit4.Text
            ' Mode flag: 0 for automatic spacing, 1 for any other mode text.
            If ButtonEdit7.Text = "软件自动调整" Then strParam = strParam & ";" & "0" Else strParam = strParam & ";" & "1"
            strParam = strParam & ";" & mstrDis
            strParam = strParam & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
            strParam = strParam & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex
            strParam = strParam & ";" & 0
            MdiMain.DRAWOUT(7, strParam, path)

            ' After DRAWOUT, the preview is loaded only if yCAL_BEAM_H.WMF exists in the program
            ' folder.
            If Dir(path & "yCAL_BEAM_H.WMF") <> "" Then
                SetPreviewImage(path & "yCAL_BEAM_H.WMF")
            End If
        End If
    End Sub
    Private Sub SetPreviewImage(ByVal file As String)
        ' The image is read into memory so the file stays free for the next drawing.
        Dim old As System.Drawing.Image = PictureEdit1.Image
        PictureEdit1.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(file)))
        ' The old image is disposed only after the control holds the new one, so the control never
        ' shows a disposed image.
        If old IsNot Nothing Then old.Dispose()
    End Sub
    Private Sub SpinEdit3_Leave(sender As Object, e As EventArgs) Handles SpinEdit3.Leave
        ' Field 2 of mstrParam is the count stored with the current spacing list. If the user
        ' typed a different count, the mode is reset to automatic. For example, "手工设置间距,3,0.6,0"
        ' with the count changed to 4 becomes "软件自动调整,3,0.6,0".
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then

            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")

        End If
    End Sub
    Private Sub TextEdit23_Leave(sender As Object, e As EventArgs) Handles TextEdit23.Leave
    End Sub
    ''' <summary>
    ''' Each edit that feeds the parameter list redraws the preview immediately.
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
    Private Sub SpinEdit3_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()

        ' A count of 1 disables the spacing adjustment button; any other count enables it.
        If CInt(SpinEdit3.Text) = 1 Then
            ButtonEdit7.Enabled = False
        Else
            ButtonEdit7.Enabled = True
        End If


    End Sub

#End Region
End Class
