' Collects the inputs of this support-frame form and writes them as one value per line to
' CAL_TWANKOUZCJ.DAT in the CFG folder. Each value goes through FindValue, then getdata, then
' formatStr at width 15, then PrintLine. The shared global gstrReturnVal carries picks from
' dialogs such as frmTable back into the editors, and the overridden *Matter methods read it too.
' The beam and slab sections share the one open file number, so their writes must stay in the
' order shown.
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmWanKouZCJ
    Inherits BaseForm

    ''' <summary>
    ''' Fills the coefficient editor from two combo selections. For example, ComboBoxEdit4 at index
    ''' 1 with ComboBoxEdit1 at index 0 gives "0.9", and any other ComboBoxEdit1 index gives "0.5".
    ''' Index 2 gives "1.0" whatever ComboBoxEdit1 holds. Any other index, such as -1 with nothing
    ''' selected, leaves the text as it was, but the popup is still closed.
    ''' </summary>
    Private Sub GetXisu_JSJ()

        Select Case ComboBoxEdit4.SelectedIndex
            Case 0
                If ComboBoxEdit1.SelectedIndex = 0 Then
                    PopupContainerEdit3.Text = "0.8"
                Else
                    PopupContainerEdit3.Text = "0.4"
                End If
            Case 1
                If ComboBoxEdit1.SelectedIndex = 0 Then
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
    ''' Returns True when every line was written. It returns False when the CFG path is empty or
    ''' when any runtime error sends control to errdeal.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo errdeal
        Dim cfgfile, strTemp, filename As String
        Dim fno As Integer
        cfgfile = mdlPublic.getCFGPath
        ' An empty path returns before a file number is taken, so no file is opened or changed.
        If cfgfile = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        ' Set before writing starts, so only the error handler can turn the result to False.
        SaveDataToFile = True
        fno = FreeFile()

        ' Output mode creates the file or truncates an existing one, so each save replaces the
        ' whole previous content. The file name is appended directly to the returned path.
        FileOpen(fno, cfgfile & "CAL_TWANKOUZCJ.DAT", OpenMode.Output)

        ' The output has no labels, so a value's meaning comes only from its line position.
        ' Adding, removing or reordering a PrintLine shifts every later field.
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式规范选择")), 15)) '选择(0：碗扣式脚手架安全技术规范JGJ166-2016；1：承插型盘扣式钢管支架安全技术规程JGJ231-2010；2：碗口式脚手架安全技术规范JGJ166-2008;3:高大模板支架安全技术规程；4:专项施工方案设计指导规范)
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式结构重要性系数")), 15)) '结构重要性系数
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式立杆钢管材质")), 15)) '立杆钢管材质(0:Q235;1:Q345)
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式钢管选择")), 15)) '钢管选择(0:Pp48.3x3.6;1:Pp60x3.5;2:Pp48.3x3.2;3:Pp48.3x2.8)
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式支架跨数")), 15)) '支架的跨数
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式顶部竖向栏杆围挡的高度")), 15)) '顶部竖向栏杆围挡的高度
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式堆放荷载")), 15))
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式钢管强度折减系数2")), 15)) '钢管强度折减系数
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式横向间距与排距Len2")), 15)) '横向间距与排距
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式立柱纵向间距Len2")), 15)) '立柱纵向间距
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式脚手架步距Len2")), 15)) '脚手架步距
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式立杆钢管类型2")), 15)) '立杆钢管类型(1:Pp48.3x3.6;2:Pp60x3.5;3:φ48.3x3.2;4:φ48x3.27)
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式横向横杆钢管类型2")), 15)) '横向横杆钢管类型(1:Pp48.3x3.6;2:Pp60x3.5;3:φ48.3x3.2;4:φ48x3.27)
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式纵向横杆钢管类型2")), 15)) '纵向横杆钢管类型(1:Pp48.3x3.6;2:Pp60x3.5;3:φ48.3x3.2;4:φ48x3.27)
        ' These fixed values are written whatever the user entered, and they still take up their
        ' line positions.
        PrintLine(fno, mdlPublic.formatStr("1", 15))  '横向横杆数
        PrintLine(fno, mdlPublic.formatStr("0", 15)) '下横杆离地高度
        PrintLine(fno, mdlPublic.formatStr("0", 15)) '下横杆离地高度
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式脚手架搭设高度2")), 15)) '脚手架搭设高度
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式脚手架搭设宽度2")), 15)) '脚手架搭设宽度
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式脚手架搭设宽度垂直风荷载方向2")), 15)) '脚手架搭设宽度垂直风荷载方向
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式是否计算风载2")), 15)) '是否计算风载
        ' A result of -1 from FindValue is treated as the key not being found. Both branches write
        ' exactly three lines, with defaults 0.3, 0.24 and 1.2 on the missing-key side, so the
        ' later positions do not move.
        If FindValue("碗扣式基本风压2") = -1 Then
            PrintLine(fno, mdlPublic.formatStr("0.3", 15)) '基本风压(KN/m2)
            PrintLine(fno, mdlPublic.formatStr("0.24", 15)) '风荷载体型系数
            PrintLine(fno, mdlPublic.formatStr("1.2", 15)) '风荷载高度变化系数
        Else
            PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式基本风压2")), 15)) '基本风压(KN/m2)
            PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式风荷载体型系数2")), 15)) '风荷载体型系数
            PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式风荷载高度变化系数2")), 15)) '风荷载高度变化系数
        End If
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式支架是否算地基2")), 15)) '支架是否算地基
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式支架地基承载力标准值2")), 15)) '地基承载力标准值
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式支架基础底面面积2")), 15)) '基础底面面积
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式支架脚手架地基承载力调整系数2")), 15)) '脚手架地基承载力调整系数
        ' Same pattern as the wind block: one line is written either way, falling back to "1" when
        ' the key is absent.
        If FindValue("碗扣式面板计算方法2") <> -1 Then
            PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式面板计算方法2")), 15))
        Else
            PrintLine(fno, mdlPublic.formatStr("1", 15))
        End If
        If FindValue("碗扣式木方计算方法2") <> -1 Then
            PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式木方计算方法2")), 15))
        Else
            PrintLine(fno, mdlPublic.formatStr("1", 15))
        End If
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式立杆伸出长度2")), 15)) '立杆伸出长度
        PrintLine(fno, mdlPublic.formatStr("1", 15)) '水平拉杆的类型 '
        PrintLine(fno, mdlPublic.formatStr("1", 15)) '水平拉杆的类型 '
        PrintLine(fno, mdlPublic.formatStr("1", 15)) '水平拉杆的类型
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式木方的间隔距离2")), 15)) '木方的间隔距离
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式面板计算宽度2")), 15)) '计算宽度
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式模板自重2")), 15)) '模板自重
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式混凝土和钢筋自重2")), 15)) '混凝土和钢筋自重
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式楼板现浇厚度2")), 15)) '楼板现浇厚度(mm)
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式倾倒混凝土的荷载标准值2")), 15)) '倾倒混凝土的荷载标准值
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式施工均布荷载标准值2")), 15)) '施工人员及设备荷载标准值

        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式面板厚度")), 15))
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式面板剪切强度")), 15))
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式面板抗弯强度")), 15))
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式面板弹性模量")), 15))

        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式木方剪切强度")), 15)) '木方剪切强度设计值
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式木方抗弯强度")), 15)) '木方抗弯强度设计值
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("碗扣式木方弹性模量")), 15)) '木方弹性模量

        '******************************
        '计算高大支架的主次梁
        '******************************

        mdlPublic.MainBeam(fno, True)
        ' MainBeam, on the line above, and SecondBeam write into the same open file through fno.
        ' They must therefore run after the timber properties and before the slab section, or
        ' every later position moves.
        mdlPublic.SecondBeam(fno, True)


        '计算高大支架的楼板
        '*******************************
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("支架是否算楼板")), 15)) '支架是否算楼板(0:否;1:是相同)
        ' Val turns the stored selection text into a number and the +1 makes it 1-based. For
        ' example, "2" is written as 3, and non-numeric text gives Val 0, so 1 is written.
        PrintLine(fno, mdlPublic.formatStr(Val(getdata(FindValue("钢筋级别"))) + 1, 15)) '钢筋级别(1:HPB235;2:HRB335;3:HRB400)
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("楼板的混凝土号")), 15)) '楼板的混凝土号
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("每标准层施工天数")), 15)) '每标准层施工天数
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积")), 15)) '每平方米楼板截面的钢筋面积
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("计算楼板的宽度")), 15)) '计算楼板的宽度
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("计算楼板的厚度")), 15)) '计算楼板的厚度
        PrintLine(fno, mdlPublic.formatStr(getdata(FindValue("计算楼板的跨度")), 15)) '计算楼板的跨度

        ' Exit Function after closing keeps control from falling into errdeal on success.
        FileClose(fno)
        Exit Function
errdeal:
        ' Shows the runtime error text. The file number is then closed so a partly written file is
        ' not left open.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        FileClose(fno)
    End Function


    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only the button at index 1 opens the load-parameter dialog; other buttons do nothing
        ' here.
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub
    Private Sub ButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", , "提示")

    End Sub

    Private Sub ButtonEdit3_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick

        ' Cleared before the modal table dialog so that an empty value afterwards means nothing
        ' was picked. The editor text is then kept rather than taking a value left over from an
        ' earlier dialog.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)

        If gstrReturnVal <> "" Then
            Me.ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SetTips(ByVal strT As String)
        WriteTip(strT)
    End Sub
    Private Sub loadpic()
        Dim strPath As String

        strPath = app.path

        ' Picks the separator style from the ending of app.path. A path ending in "\" gets "bmp\"
        ' appended, and any other path gets "/bmp/", before the picture name is added.
        If Strings.Right(strPath, 1) = "\" Then strPath = strPath & "bmp\" Else strPath = strPath & "/bmp/"


        Me.PictureEdit1.Image = System.Drawing.Image.FromFile(strPath & "SlabPK.bmp")
    End Sub
    Private Sub setControl()

        Me.Wind_JSJ2.CheckEdit1.Visible = True
    End Sub
    ''' <summary>
    ''' Called after a picker has set gstrReturnVal. A non-empty value becomes the editor text and
    ''' its popup is closed, while an empty value leaves the editor untouched. SecondBeamMatter
    ''' below applies the same rule to PopupContainerEdit1.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()

        If gstrReturnVal <> "" Then
            PopupContainerEdit6.Text = gstrReturnVal
            PopupContainerEdit6.ClosePopup()
        End If

    End Sub

    Public Overrides Sub SecondBeamMatter()

        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If


    End Sub

    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)

    End Sub

End Class
