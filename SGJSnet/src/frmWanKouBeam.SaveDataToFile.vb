' Runs the beam support calculation for this form. Calc validates the inputs with CheckData,
' redraws the sketch with DrawWMFPic, writes the parameters to CAL_TWANKOUBEAM.DAT through
' SaveDataToFile, launches JS.exe and builds the report once CAL_XXXX.DAT exists. Most values are
' read by key through FindValue and getdata, and keys absent from older data are replaced by fixed
' defaults. The spacing mode in ComboBoxEdit2 and the adjustment dialog behind ButtonEdit7 share
' mstrParam and mstrDis, which feed both the sketch string and the data file. Selection dialogs
' pass results back in the shared gstrReturnVal, which each caller clears after reading.
Imports DevExpress.XtraEditors.Controls
Imports System.IO
Imports DevExpress.XtraGrid.Views.BandedGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraLayout.Utils


Partial Public Class frmWanKouBeam

    Inherits BaseForm

    ''' <summary>
    ''' An error stops the run and is reported in a message.
    ''' A report is produced only when the result file is found.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        On Error GoTo errProc
        ' In the second spacing mode ButtonEdit4 is disabled, so it is copied from ButtonEdit3
        ' here to satisfy the equality check that CheckData makes for that mode.
        If ComboBoxEdit2.SelectedIndex = 1 Then ButtonEdit4.Text = ButtonEdit3.Text
        UpdateData(True, Me)
        gstrReturnVal = ""
        If CheckData() = False Then Exit Sub
        DrawWMFPic()
        If SaveDataToFile() = True Then
            ' Removes any earlier result first, so a result left by a previous run is not read as
            ' the output of this one.
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() + "CAL_XXXX.DAT")
            Dim path As String = app.path & "\JS.exe 702"
            Shell(path, AppWinStyle.MinimizedFocus, True)
            ' Shell waits for the engine to finish before CAL_XXXX.DAT is checked.
            Threading.Thread.Sleep(500) '0.5秒
            If Dir(getCFGPath() + "CAL_XXXX.DAT") <> "" Then
                ' A calType of 1 with gblnTable set shows a notice instead of a report; every
                ' other combination writes the same report.
                If calType = 1 Then
                    If gblnTable = True Then
                        MsgBox("该模块暂不提供表格式计算书功能。", vbExclamation, "计算书")
                    Else
                        gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 47, Me, "")
                    End If
                Else
                    gclsOutPut.WriteBook(app.path + "\bmp\", app.path + "\", 47, Me, "")
                End If
                If Dir(getCFGPath() + "CAL_TWANKOU.dat") <> "" Then Kill(getCFGPath() + "CAL_TWANKOU.dat")
                If Dir(getCFGPath() + "yCAL_BEAM_H.WMF") <> "" Then
                Else
                End If
                ' Deleting the result after the report leaves no CAL_XXXX.DAT behind, so the
                ' existence check after the next run reflects only that run.
                Kill(getCFGPath() + "CAL_XXXX.DAT")
            End If
        End If
        Exit Sub
errProc:
        MsgBox(Err.Description, vbExclamation, "错误")


    End Sub

    Private Function CheckData() As Boolean
        Dim idx As Integer
        CheckData = True

        ' Val returns 0 for an empty or non-numeric box, so blank input fails here. These three
        ' checks do not stop at the first failure: several messages can appear, and focus ends on
        ' the last failing control.
        If Val(TextEdit3.Text) <= 0 Then MsgBox("该参数需填入大于0的数值！") : TextEdit3.Focus() : CheckData = False
        If Val(TextEdit4.Text) <= 0 Then MsgBox("该参数需填入大于0的数值！") : TextEdit4.Focus() : CheckData = False
        If Val(TextEdit25.Text) <= 0 Then MsgBox("该参数需填入大于0的数值！") : TextEdit25.Focus() : CheckData = False

        ' The bounds are inclusive. For example, 0.65 passes, while 0.7 or 0.1 shows the message
        ' and returns at once, skipping the spacing check below.
        If Val(TextEdit10.Text) < 0.2 Or Val(TextEdit10.Text) > 0.65 Then
            MsgBox("依据规范，立杆伸出至模板支撑点长度a应满足：0.2≤a≤0.65，请重新输入！", MsgBoxStyle.OkOnly, "提示")
            TextEdit10.Focus()
            Return False
        End If
        idx = ComboBoxEdit2.SelectedIndex
        If idx = 1 Then  '2015-8-4
            ' Both texts go through c2dbl, so the comparison is numeric rather than textual.
            If Not (c2dbl(ButtonEdit3.Text) = c2dbl(ButtonEdit4.Text)) Then MsgBox("立杆梁跨度方向的间距与梁底支撑顶托梁间距要相等!", MsgBoxStyle.OkOnly, "提示") : ButtonEdit4.Focus() : CheckData = False
        End If

    End Function

    Private Sub ComboBoxEdit17_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit17.SelectedIndexChanged
        ComboBoxEdit3.Enabled = True
        ' Index 2 forces ComboBoxEdit3 back to its first item and locks it. GetXisu_JSJ ignores
        ' ComboBoxEdit3 in that case anyway.
        If ComboBoxEdit17.SelectedIndex = 2 Then
            ComboBoxEdit3.SelectedIndex = 0
            ComboBoxEdit3.Enabled = False
        End If
        GetXisu_JSJ()
    End Sub

    Private Sub ComboBoxEdit3_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit3.SelectedIndexChanged
        GetXisu_JSJ()
    End Sub

    ''' <summary>
    ''' Maps the two selections to a coefficient. For example, indices 1 and 0 give 0.9, indices 1
    ''' and 1 give 0.5, and index 2 gives 1.0 whatever ComboBoxEdit3 holds. An index outside 0 to 2
    ''' leaves the text unchanged.
    ''' </summary>
    Private Sub GetXisu_JSJ()
        Select Case ComboBoxEdit17.SelectedIndex
            Case 0
                If ComboBoxEdit3.SelectedIndex = 0 Then
                    PopupContainerEdit8.Text = "0.8"
                Else
                    PopupContainerEdit8.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit3.SelectedIndex = 0 Then
                    PopupContainerEdit8.Text = "0.9"
                Else
                    PopupContainerEdit8.Text = "0.5"
                End If
            Case 2
                PopupContainerEdit8.Text = "1.0"
        End Select
        PopupContainerEdit8.ClosePopup()
    End Sub

    Private Function SaveDataToFile() As Boolean
        On Error GoTo errProc
        Dim dataPath As String
        Dim freeFileId As Integer
        Dim dis As String

        dataPath = getCFGPath()
        ' An empty path means no file can be written, so the function returns False before opening
        ' one, and Calc skips the engine run.
        If dataPath = "" Then   '增加读取CFG失败后处理的过程
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            Return False
        End If

        SaveDataToFile = True

        freeFileId = FreeFile()
        ' OpenMode.Output truncates any existing file. Each PrintLine adds one line, so the line
        ' layout follows the order of these calls, and moving or dropping one shifts every later
        ' value.
        FileOpen(freeFileId, dataPath + "CAL_TWANKOUBEAM.DAT", OpenMode.Output)

        PrintLine(freeFileId, getdata(FindValue("碗扣式规范选择", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式结构重要性系数", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式立杆钢管材质", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式钢管选择", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式支架跨数", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式顶部竖向栏杆围挡的高度", "")))

        PrintLine(freeFileId, getdata(FindValue("碗扣式堆放荷载", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式钢管强度折减系数1", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式立杆梁跨度方向间距1", "")))
        PrintLine(freeFileId, getdata(FindValue("梁两侧立杆间距", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式梁底支撑木方间距1", "")))
        ' The stored value is written shifted by 7, e.g. 0 becomes 7. This is the same offset
        ' DrawWMFPic adds to the ComboBoxEdit2 index.
        PrintLine(freeFileId, Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) + 7)
        PrintLine(freeFileId, getdata(FindValue("碗扣式脚手架步距1", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式脚手架搭设高度1", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式脚手架搭设宽度1", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式立杆伸出长度1", "")))
        PrintLine(freeFileId, "1") '需求121修改2015-6-12 始终计算梁侧立杆剪刀撑

        PrintLine(freeFileId, getdata(FindValue("碗扣式模板自重1", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式混凝土和钢筋自重1", "")))

        PrintLine(freeFileId, getdata(FindValue("碗扣式梁载面宽度1", ""))) '0.3

        PrintLine(freeFileId, getdata(FindValue("碗扣式梁载面高度1", ""))) '1

        PrintLine(freeFileId, getdata(FindValue("碗扣式倾倒混凝土的荷载标准值1", "")))

        PrintLine(freeFileId, getdata(FindValue("碗扣式施工均布荷载标准值1", "")))

        PrintLine(freeFileId, getdata(FindValue("碗扣式立杆钢管类型1", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式横向横杆钢管类型1", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式纵向横杆钢管类型1", "")))

        '2015-3-9 梁底是否增加承重立杆用于其他用途暂时不再算扫地横杆跟剪刀撑计算
        PrintLine(freeFileId, "1")
        '梁底扫地横杆 需要计算扫地横杆时 可以直接读取数据 "碗扣式梁底是否布置扫地横杆1"

        PrintLine(freeFileId, "0") '梁底是否布置扫地横杆
        '梁侧剪刀撑 
        PrintLine(freeFileId, "1") '梁侧立杆是否打剪刀撑

        PrintLine(freeFileId, "1") '梁侧立杆是否计算通长水平杆
        PrintLine(freeFileId, "1") '梁底增加立杆是否计算通长水平杆
        PrintLine(freeFileId, "1") '梁底增加立杆是否打剪刀撑

        PrintLine(freeFileId, getdata(FindValue("碗扣式梁底承重立杆根数", ""))) '梁底承重立杆根数
        ' The same key as earlier is written again here, so this value occupies two positions in
        ' the file.
        PrintLine(freeFileId, getdata(FindValue("梁两侧立杆间距", ""))) '梁侧立杆间距

        '根据规范的要求加面板的计算
        PrintLine(freeFileId, getdata(FindValue("碗扣式面板厚度", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式面板剪切强度", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式面板抗弯强度", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式面板弹性模量", "")))

        PrintLine(freeFileId, getdata(FindValue("碗扣式木方剪切强度", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式木方抗弯强度", "")))
        PrintLine(freeFileId, getdata(FindValue("碗扣式木方弹性模量", "")))

        ' MainBeam writes its lines into the same open file at this point, so its output sits
        ' between the wood properties and the adjustment flag.
        MainBeam(freeFileId, False) '每米立杆承受的结构自重 2015-12-26 恢复原先的叫法

        dis = mstrDis

        ' Writes 0 for automatic adjustment and 1 otherwise, the same encoding DrawWMFPic uses for
        ' ButtonEdit7.
        If getdata(FindValue("碗扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
            PrintLine(freeFileId, "0")
        Else
            PrintLine(freeFileId, "1")
        End If

        PrintLine(freeFileId, getdata(FindValue("碗扣式梁底次龙骨根数", "")))
        PrintLine(freeFileId, dis)

        PrintLine(freeFileId, getdata(FindValue("碗扣式梁模板支架楼板荷载计算方式", ""))) '0
        PrintLine(freeFileId, getdata(FindValue("碗扣式梁支撑梁两侧的楼板厚度", ""))) '梁支撑梁两侧的楼板厚度
        PrintLine(freeFileId, getdata(FindValue("碗扣式梁支撑梁两侧的楼板计算长度", ""))) '梁支撑梁两侧的楼板计算长度
        PrintLine(freeFileId, "0")


        ' FindValue returns -1 for a key that is absent, so older data falls back to a method
        ' value of 1, formatted the same way.
        If FindValue("碗扣式木方计算方法2", "") <> -1 Then
            PrintLine(freeFileId, formatStr(getdata(FindValue("碗扣式木方计算方法2", "")), 15, "#", True))
        Else
            PrintLine(freeFileId, formatStr("1", 15, "#", True))
        End If

        ' Without the wind key, four fixed values stand in for the switch, pressure and two
        ' coefficients, keeping the line count the same in both branches.
        If FindValue("碗扣式基本风压", "") = -1 Then '兼容旧的版本


            PrintLine(freeFileId, "1") '是否计算风荷载
            PrintLine(freeFileId, "0.2")
            PrintLine(freeFileId, "0.24")
            PrintLine(freeFileId, "1.2")
        Else

            PrintLine(freeFileId, getdata(FindValue("碗扣式是否计算风载", "")))
            PrintLine(freeFileId, getdata(FindValue("碗扣式基本风压", ""))) '0.2
            PrintLine(freeFileId, getdata(FindValue("碗扣式风荷载体型系数", "")))
            PrintLine(freeFileId, getdata(FindValue("碗扣式风荷载高度变化系数", "")))
        End If

        ' Data lacking the foundation key gets four defaults, keeping the same four-line block as
        ' the keyed branch.
        If FindValue("碗扣式支架是否算地基", "") = -1 Then

            PrintLine(freeFileId, "0")  '是否计算地基承载力
            PrintLine(freeFileId, "170") '地基承载力 kpa
            PrintLine(freeFileId, "0.25") '立杆垫木长度 m
            PrintLine(freeFileId, "0.4")  '地基承载力调整系数
        Else

            PrintLine(freeFileId, getdata(FindValue("碗扣式支架是否算地基", "")))
            PrintLine(freeFileId, getdata(FindValue("碗扣式支架地基承载力标准值", "")))
            PrintLine(freeFileId, getdata(FindValue("碗扣式支架基础底面面积", "")))
            PrintLine(freeFileId, getdata(FindValue("碗扣式支架脚手架地基承载力调整系数", "")))
        End If

        PrintLine(freeFileId, formatStr(getdata(FindValue("碗扣式脚手架搭设宽度垂直风荷载方向1", "")), 15, "#", True))

        ' SecondBeam appends its lines last, after the width line. The file is closed only after
        ' it returns.
        SecondBeam(freeFileId, False)


        FileClose(freeFileId)
        Return SaveDataToFile

errProc:
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        ' The handler closes the file as well, so a failed write still releases the file number
        ' taken from FreeFile.
        FileClose(freeFileId)
    End Function


    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then frmHeZaiParam.ShowMe()
    End Sub

    Public Overrides Sub TuoLangMatter() '托梁材质
        ' The value is applied only when the selection dialog returned one. Clearing it afterwards
        ' stops a later reader from picking up this result.
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
            PopupContainerEdit7.ClosePopup()
        End If
        gstrReturnVal = ""
    End Sub

    Public Overrides Sub SecondBeamMatter() ' 第二层梁的材质
        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
            PopupContainerEdit5.ClosePopup()
        End If
        gstrReturnVal = ""
    End Sub

    Private Sub loadpic() '添加图片
        Dim strPath As String
        strPath = app.path
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath + "bmp\"
        Else
            strPath = strPath + "/bmp/"
        End If

    End Sub

    Private Sub setControl() '控制各个是否可用

        ' Only the checkbox on the wind control is affected.
        Wind_JSJ2.CheckEdit1.Visible = True

    End Sub

    Private Sub ButtonEdit6_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' Cleared before the dialog opens, so only a value set by that dialog is applied to
        ' ButtonEdit6.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then ButtonEdit6.Text = gstrReturnVal
        gstrReturnVal = ""
    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim strPath As String
        Dim idx As Integer

        strPath = app.path
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath + "bmp\"
        Else
            strPath = strPath + "/bmp/"
        End If
        idx = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True

        ' Mode 0 lets ButtonEdit4 be edited and locks SpinEdit4, and mode 1 does the reverse. Both
        ' modes reset the adjustment to automatic and rewrite the manual marker in mstrParam to
        ' match.
        Select Case idx
            Case 0 '立杆间距
                Label63.Text = "梁底次龙骨间距(m)"
                ButtonEdit4.Enabled = True
                Label50.Text = "梁底次龙骨长度(m)"
                SpinEdit4.Enabled = False
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")

            Case 1 '次龙骨间距
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ButtonEdit4.Enabled = False
                Label50.Text = "梁底支撑顶托梁长度(m)"
                SpinEdit4.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End Select

        PictureEdit1.Refresh()

        ' The sketch is rebuilt at once so it reflects the new mode and labels.
        DrawWMFPic()


    End Sub

    Private Sub ButtonEdit7_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim idx As Integer
        idx = ComboBoxEdit2.SelectedIndex
        ' With the offset of 7, idx equals 6 only when ComboBoxEdit2 has no selection (index -1).
        ' That case sets the last field of mstrParam to 1, and every other case sets it to 0.
        idx = idx + 7 '立杆间距
        If idx = 6 Then  '增加梁底次龙骨根数
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," + TextEdit14.Text + ",1"
        Else
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," + TextEdit14.Text + ",0"
        End If
        UpdateData(True, Me)
        ' The value in TextEdit14 is scaled by 1000 before it is passed; for example, 0.6 becomes
        ' 600.
        frmSuportDisAdjust.ShowMe(c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True, 0) '输入梁前面板螅度 梁高度

        If gstrReturnVal <> "" Then
            ' The first comma field of the returned string is the adjustment mode. The count in
            ' the second field is taken only when the mode is not automatic.
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If
            mstrParam = gstrReturnVal
            ' The spacing string arrives in the second shared return value and later feeds both
            ' the sketch and the data file.
            mstrDis = gstrReturnVal1
        End If
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()

    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub


    Private Sub DrawWMFPic()
        ' Any failure is skipped without a message, so the previous picture stays on screen.
        On Error Resume Next

        Dim strPath As String
        Dim lngCurve As Long
        Dim strParam As String
        Dim dis As String


        lngCurve = 0
        strPath = app.path
        If Microsoft.VisualBasic.Right(strPath, 1) <> "\" Then
            strPath = strPath + "\"
        End If
        strParam = ButtonEdit3.Text ' inputs(0)
        strParam = strParam & ";" & TextEdit23.Text ' inputs(1)
        strParam = strParam & ";" & ButtonEdit4.Text 'inputs(2)
        ' The mode index is shifted by 7, the same offset SaveDataToFile adds to its stored value.
        strParam = strParam & ";" & CStr(ComboBoxEdit2.SelectedIndex + 7) 'inputs(3)
        strParam = strParam & ";" & ButtonEdit5.Text 'inputs(4)
        strParam = strParam & ";" & TextEdit9.Text 'inputs(5)
        strParam = strParam & ";" & TextEdit14.Text 'inputs(6)
        strParam = strParam & ";" & TextEdit15.Text 'inputs(7)
        strParam = strParam & ";" + "60" 'inputs(8) '第二梁的线密度
        strParam = strParam & ";" + "80" 'inputs(9) '托梁裁面高度
        strParam = strParam & ";" & SpinEdit3.Text 'inputs(10)
        strParam = strParam & ";" & SpinEdit4.Text 'inputs(11)

        ' Writes 0 when the adjustment is automatic and 1 otherwise, matching the flag written to
        ' the data file.
        If ButtonEdit7.Text = "软件自动调整" Then '2016-12-24 ，0018：根据实际需要增加            0018：程序设置的逻辑有误，
            strParam = strParam & ";0" 'inputs(12)
        Else
            strParam = strParam & ";1" 'inputs(12)
        End If

        dis = mstrDis
        strParam = strParam & ";" & dis 'inputs(13)
        strParam = strParam & ";" & CStr(FrmTopMatterSel1.RadioGroup1.SelectedIndex) 'inputs(14)

        strParam = strParam & ";" & CStr(FrmSecondMatterSel1.RadioGroup1.SelectedIndex) 'inputs(15)
        ' The fields are positional and separated by semicolons, so they must stay in the order
        ' marked inputs(0) to inputs(15).
        MdiMain.DRAWOUT(5, strParam, (strPath))


        If Dir(strPath & "yCAL_BEAM_H.WMF") <> "" Then
            Dim oldImage As Image = PictureEdit1.Image
            ' Reading the file into memory first means the image does not hold the WMF file open,
            ' so the next drawing can overwrite it.
            PictureEdit1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(strPath & "yCAL_BEAM_H.WMF"))) '添加计算简图
            ' The previous image is disposed only after it has been replaced, and only when it is
            ' a different object from the new one.
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureEdit1.Image Then oldImage.Dispose()
            Return
        End If

    End Sub
End Class
