' Writes the beam-support parameters to a fixed-order text file in the CFG directory, and keeps
' the form's layout-dependent controls and preview picture up to date. SaveDataToFile reads each
' named parameter through FindValue and getdata and prints one value per line. MainBeam and
' SecondBeam write their own blocks in the middle, so the sequence of PrintLine calls is the file
' layout. Popup and dialog handlers pass values through the shared gstrReturnVal and
' gstrReturnVal1, and clear them after use. ComboBoxEdit2's selected layout decides which controls
' are enabled, the 7/8 code passed on, and what DrawWMFPic shows.
Imports DevExpress.XtraTreeList
Imports System.Math
Imports DevExpress.XtraEditors
Imports SGJSnet.mdlPublic
Imports SGJSnet.JsonHelper
Imports System.IO

Partial Public Class frmDbPanKouBeam2021
    Inherits BaseForm
    ''' <summary>
    ''' Returns True after a complete write. Returns False when no CFG path is found or when any
    ''' runtime error occurs during the write; in that case L0 shows the error text.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' Any failure from a lookup, a conversion or file I/O jumps to L0, which reports the
        ' error, returns False and closes the file number.
        On Error GoTo L0
        Dim f As Integer
        Dim strCFG As String
        strCFG = getCFGPath()
        ' With an empty CFG path nothing is opened or written.
        If (strCFG = "") Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' The result is set to True before writing so that the normal exit returns True; the
        ' handler at L0 overwrites it with False.
        SaveDataToFile = True
        ' FreeFile gives an unused file number, and OpenMode.Output creates the file or truncates
        ' an existing one.
        f = FreeFile()
        FileOpen(f, strCFG & "CAL_TPANKOUBEAMNEW.DAT", OpenMode.Output)

        PrintLine(f, getdata(FindValue("盘扣式规范选择", "")))
        PrintLine(f, getdata(FindValue("盘扣式结构重要性系数", "")))
        PrintLine(f, getdata(FindValue("盘扣式承载力设计值调整系数", "")))
        PrintLine(f, getdata(FindValue("盘扣式立杆钢管材质", "")))
        PrintLine(f, getdata(FindValue("盘扣式横杆钢管材质", "")))
        PrintLine(f, getdata(FindValue("盘扣式立杆钢管外径", "")))
        PrintLine(f, getdata(FindValue("盘扣式立杆钢管壁厚", "")))
        PrintLine(f, getdata(FindValue("盘扣式横杆钢管外径", "")))
        PrintLine(f, getdata(FindValue("盘扣式横杆钢管壁厚", "")))
        PrintLine(f, getdata(FindValue("盘扣式立杆计算长度修正系数", "")))
        PrintLine(f, getdata(FindValue("盘扣式立杆顶层步距修正系数", "")))
        '槽钢托梁的计算长度落后修正系数无，但是要保留着
        PrintLine(f, getdata(FindValue("盘扣式双槽钢托梁型号1", "")))
        PrintLine(f, getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))
        PrintLine(f, getdata(FindValue("盘扣式梁两侧立杆间距", "")))
        PrintLine(f, getdata(FindValue("盘扣式双槽钢上顶托间距", "")))
        PrintLine(f, getdata(FindValue("盘扣式支架跨数", "")))
        PrintLine(f, getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度", "")))
        PrintLine(f, getdata(FindValue("盘扣式堆放荷载", "")))
        PrintLine(f, getdata(FindValue("盘扣式钢管强度折减系数1", "")))

        PrintLine(f, getdata(FindValue("盘扣式立杆梁跨度方向间距1", "")))
        PrintLine(f, getdata(FindValue("盘扣式梁底支撑木方间距1", "")))
        ' Writes the stored selection plus 7, e.g. 0 becomes 7 and 1 becomes 8, matching the 7/8
        ' layout codes built in ButtonEdit7_ButtonClick and DrawWMFPic. Val of non-numeric text is
        ' 0, so such text is written as 7.
        PrintLine(f, Val(getdata(FindValue("梁底是否增加承重立杆2", ""))) + 7)

        PrintLine(f, getdata(FindValue("盘扣式脚手架步距1", "")))
        PrintLine(f, getdata(FindValue("盘扣式脚手架顶层步距1", "")))
        PrintLine(f, getdata(FindValue("盘扣式脚手架搭设高度1", "")))
        PrintLine(f, getdata(FindValue("盘扣式脚手架搭设宽度1", "")))
        PrintLine(f, getdata(FindValue("盘扣式立杆伸出长度1", "")))
        PrintLine(f, getdata(FindValue("盘扣式模板自重1", "")))
        PrintLine(f, getdata(FindValue("盘扣式混凝土和钢筋自重1", "")))
        PrintLine(f, getdata(FindValue("盘扣式梁载面宽度1", "")))
        PrintLine(f, getdata(FindValue("盘扣式梁载面高度1", "")))

        '封模时施工人员等荷载标准值
        PrintLine(f, "0")
        PrintLine(f, getdata(FindValue("盘扣式施工均布荷载标准值1", "")))

        PrintLine(f, getdata(FindValue("盘扣式立杆钢管类型1", "")))
        PrintLine(f, getdata(FindValue("盘扣式横杆钢管类型1", "")))
        PrintLine(f, getdata(FindValue("盘扣式梁底承重立杆根数", "")))
        PrintLine(f, getdata(FindValue("盘扣式面板厚度", "")))
        PrintLine(f, getdata(FindValue("盘扣式面板剪切强度", "")))
        PrintLine(f, getdata(FindValue("盘扣式面板抗弯强度", "")))
        PrintLine(f, getdata(FindValue("盘扣式面板弹性模量", "")))
        PrintLine(f, getdata(FindValue("盘扣式木方剪切强度", "")))
        PrintLine(f, getdata(FindValue("盘扣式木方抗弯强度", "")))
        PrintLine(f, getdata(FindValue("盘扣式木方弹性模量", "")))

        ' MainBeam appends its block to the same open file number at this position, so lines
        ' written after it follow its output.
        Call MainBeam(f, False)

        Dim gjhc As Double
        gjhc = Val(getdata(FindValue("梁底是否增加承重立杆2", "")))
        Dim bolTemp As Integer
        If gjhc = 0 Or gjhc = 1 Then
            bolTemp = 1
        Else
            bolTemp = 0
        End If

        Dim mstrDist As String
        If bolTemp Then

            mstrDist = mstrDis
            ' The flag is 0 when spacing is left to automatic adjustment and 1 for any other text,
            ' the same convention DrawWMFPic uses.
            If getdata(FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                PrintLine(f, "0")

            Else

                PrintLine(f, "1")

            End If


        Else
            mstrDist = mstrDis
            If getdata(FindValue("盘扣式梁高梁底增加承重杆间距调整", "")) = "软件自动调整" Then
                PrintLine(f, "0")

            Else
                PrintLine(f, "1")

            End If


        End If


        PrintLine(f, getdata(FindValue("盘扣式梁底次龙骨根数", "")))
        ' mstrDis holds the spacing list last returned by frmSuportDisAdjust in
        ' ButtonEdit7_ButtonClick.
        PrintLine(f, mstrDist)

        PrintLine(f, getdata(FindValue("盘扣式梁模板支架楼板荷载计算方式", "")))
        PrintLine(f, getdata(FindValue("盘扣式梁支撑梁两侧的楼板厚度", "")))
        PrintLine(f, getdata(FindValue("盘扣式梁支撑梁两侧的楼板计算长度", "")))
        PrintLine(f, "0")
        ' A result of -1 is treated as the parameter being absent; the default 1 is written so
        ' that every later line keeps its position.
        If FindValue("盘扣式木方计算方法2", "") <> -1 Then
            PrintLine(f, getdata(FindValue("盘扣式木方计算方法2", "")))
        Else

            PrintLine(f, "1")
        End If
        ' When the basic wind pressure entry is absent, four default wind lines are written in the
        ' same slots as the four looked-up values. This keeps the line count identical in both
        ' branches.
        If FindValue("盘扣式基本风压", "") = -1 Then
            PrintLine(f, "1")
            PrintLine(f, "0.2")
            PrintLine(f, "0.24")
            PrintLine(f, "1.2")


        Else
            PrintLine(f, getdata(FindValue("盘扣式是否计算风载", "")))
            PrintLine(f, getdata(FindValue("盘扣式基本风压", "")))
            PrintLine(f, getdata(FindValue("盘扣式风荷载体型系数", "")))
            PrintLine(f, getdata(FindValue("盘扣式风荷载高度变化系数", "")))
        End If

        ' Same pattern for the foundation block: four fixed defaults when the entry is absent,
        ' otherwise four looked-up values.
        If FindValue("盘扣式支架是否算地基", "") = -1 Then
            PrintLine(f, "0")
            PrintLine(f, "170")
            PrintLine(f, "0.25")
            PrintLine(f, "0.4")
        Else
            PrintLine(f, getdata(FindValue("盘扣式支架是否算地基", "")))
            PrintLine(f, getdata(FindValue("盘扣式支架地基承载力标准值", "")))
            PrintLine(f, getdata(FindValue("盘扣式支架基础底面面积", "")))
            PrintLine(f, getdata(FindValue("盘扣式支架脚手架地基承载力调整系数", "")))
        End If
        PrintLine(f, getdata(FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1", "")))
        Call SecondBeam(f, False)
        PrintLine(f, formatStr(getdata(FindValue("支架是否算楼板", "")), 15, "#", True))
        ' The steel grade index is written one higher, e.g. a stored 0 is written as 1.
        PrintLine(f, formatStr(Val(getdata(FindValue("钢筋级别", ""))) + 1, 15, "#", True))
        PrintLine(f, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True))
        PrintLine(f, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True))
        PrintLine(f, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))
        PrintLine(f, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True))
        PrintLine(f, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True))
        PrintLine(f, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True))

        ' Exit Function is needed after closing, or control would fall into L0 and report a
        ' failure.
        FileClose(f)
        Exit Function
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        SaveDataToFile = False
        ' Closing here releases the file number even when the error happened partway through
        ' writing.
        FileClose(f)
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub
    ''' <summary>
    ''' Copies a non-empty shared selection into PopupContainerEdit7, closes the popup, then clears
    ''' gstrReturnVal so a later popup cannot pick up the same value.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit7.Text = gstrReturnVal
        End If
        PopupContainerEdit7.ClosePopup()
        gstrReturnVal = ""
    End Sub
    ''' <summary>
    ''' Same hand-off as TuoLangMatter, but for PopupContainerEdit5.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit5.Text = gstrReturnVal
        End If
        PopupContainerEdit5.ClosePopup()
        gstrReturnVal = ""
    End Sub

    Private Sub loadpic()
        Dim str1 As String
        str1 = app.path
        If Microsoft.VisualBasic.Right(str1, 1) = "\" Then
            str1 = str1 & "bmp\"
        Else
            str1 = str1 & "\bmp\"
        End If
    End Sub
    ''' <summary>
    ''' Only layouts 0 and 1 change the enabled states. For any other index, only TextEdit30 and the
    ''' wind checkbox are set.
    ''' </summary>
    Private Sub setControl()
        '要根据盘扣式梁的布置型式的不同设置不同的控件的属性
        TextEdit30.Enabled = False    '不可以输入，输入了脚手架的布置形式，
        Wind_JSJ2.CheckEdit1.Visible = True

        Select Case ComboBoxEdit2.SelectedIndex
            Case 0
                '隔一跨布置1跟立杆
                ButtonEdit4.Enabled = True    '可以输入
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = False
                PopupContainerEdit6.Enabled = False
                ButtonEdit7.Enabled = True
                TextEdit30.Enabled = False

            Case 1
                '隔两跨布置两根立杆
                ButtonEdit4.Enabled = False    '不可以输入
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = True
                PopupContainerEdit6.Enabled = True
                ButtonEdit7.Enabled = True
                TextEdit30.Enabled = False

        End Select

    End Sub

    Private Sub ButtonEdit6_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick
        ' Cleared before the modal dialog so that only a value set by frmTable is copied into
        ' ButtonEdit6.
        gstrReturnVal = ""
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
        gstrReturnVal = ""

    End Sub

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim str1 As String
        str1 = app.path
        If Microsoft.VisualBasic.Right(str1, 1) = "\" Then
            str1 = str1 & "bmp\"


        Else
            str1 = str1 & "\bmp\"

        End If
        Dim index As Integer
        index = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True
        ' For layouts 0 and 1, the labels change and spacing is reset to automatic adjustment. The
        ' mstrParam text is also rewritten so the stored parameters agree with ButtonEdit7. Other
        ' indices only enable PopupContainerEdit5 before the redraw.
        Select Case index
            Case 0
                '隔一跨布置1跟立杆
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True    '可以输入
                Label50.Text = "梁底支撑龙骨长度(m)"
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = False
                PopupContainerEdit6.Enabled = False
                ButtonEdit7.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                Me.mstrParam = Replace(Me.mstrParam, "手工设置间距", "软件自动调整")
                TextEdit30.Enabled = False    '不可以输入
            Case 1
                '隔两跨布置两根立杆
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ButtonEdit4.Enabled = False    '不可以输入
                Label50.Text = "梁底支撑托梁长度(m)"
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = True
                PopupContainerEdit6.Enabled = True
                ButtonEdit7.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                Me.mstrParam = Replace(Me.mstrParam, "手工设置间距", "软件自动调整")
                TextEdit30.Enabled = False    '不可以输入

        End Select

        Call DrawWMFPic()
        PictureEdit1.Refresh()

    End Sub


    Private Sub ButtonEdit7_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim index As Integer
        index = ComboBoxEdit2.SelectedIndex
        ' Maps the layout index to the code used elsewhere, e.g. 0 gives 7 and 1 gives 8. The
        ' result is 6 only when nothing is selected (index -1).
        index = index + 7
        '盘扣式托架参数的标志为7，为盘扣式所独有,mstrBeamType的值为
        '7为隔一跨布置1根立杆；8为隔两跨布置2根立杆；基本参数中不再重复添加
        '将参数和含间距的参数分别放入两个变量中

        If index = 6 Then
            '存储挑扣式立杆梁间距为两个值
            Me.mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & "," & 1
        Else
            ' mstrParam is a comma list of adjustment mode, SpinEdit3, TextEdit14 and a trailing
            ' flag. The flag is 1 only in the index-6 case above.
            Me.mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & "," & 0
        End If


        UpdateData(True, Me)
        ' TextEdit14's value is passed scaled by 1000, e.g. 0.9 becomes 900, together with the
        ' current spacing list and parameter string.
        frmSuportDisAdjust.ShowMe(c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True, 0)
        If gstrReturnVal <> "" Then
            ' The returned list has the mode in field 1 and the spacing in field 2. SpinEdit3 is
            ' overwritten only for a manual mode, so automatic adjustment keeps the typed value.
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If
            Me.mstrParam = gstrReturnVal
            Me.mstrDis = gstrReturnVal1
        End If
        ' Both shared return values are cleared so a later dialog starts empty.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()

    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    ''' <summary>
    ''' On Error Resume Next makes any load or render failure leave the current picture unchanged.
    ''' Layouts 2 and 3 show fixed bitmaps from the bmp folder; other layouts are rendered through
    ''' MdiMain.DRAWOUT.
    ''' </summary>
    Private Sub DrawWMFPic()
        On Error Resume Next
        If ComboBoxEdit2.SelectedIndex = 2 Or ComboBoxEdit2.SelectedIndex = 3 Then
            Dim str1 As String
            str1 = app.path

            If Microsoft.VisualBasic.Right(str1, 1) = "\" Then
                str1 = str1 & "bmp\"
            Else
                str1 = str1 & "\bmp\"
            End If

            Dim oldBmp As Image = PictureEdit1.Image
            If (ComboBoxEdit2.SelectedIndex = 2) Then
                PictureEdit1.Image = Image.FromFile(str1 & "pk_bmp.bmp")
            End If
            If (ComboBoxEdit2.SelectedIndex = 3) Then
                PictureEdit1.Image = Image.FromFile(str1 & "pk2_bmp.bmp")
            End If
            ' Disposes the replaced image to free its resources. The identity check avoids
            ' disposing the image now on display.
            If oldBmp IsNot Nothing AndAlso oldBmp IsNot PictureEdit1.Image Then oldBmp.Dispose()
            Exit Sub
        End If

        Dim h As Long
        h = 0
        Dim str As String
        Dim strPath As String
        strPath = app.path
        If Microsoft.VisualBasic.Right(strPath, 1) <> "\" Then strPath = strPath & "\"
        ' Builds a semicolon-separated argument list whose positions are fixed and are read by
        ' DRAWOUT with code 5, so fields must not be reordered.
        str = ButtonEdit3.Text
        str = str & ";" & TextEdit23.Text
        str = str & ";" & ButtonEdit4.Text
        '传7或8使用盘扣式托架的参数
        str = str & ";" & ComboBoxEdit2.SelectedIndex + 7
        str = str & ";" & ButtonEdit5.Text
        str = str & ";" & TextEdit9.Text
        str = str & ";" & TextEdit14.Text
        str = str & ";" & TextEdit15.Text
        str = str & ";" & 60
        str = str & ";" & 80
        str = str & ";" & SpinEdit3.Text
        str = str & ";" & SpinEdit4.Text
        If ButtonEdit7.Text = "软件自动调整" Then
            str = str & ";" & "0"
        Else
            str = str & ";" & "1"
        End If

        str = str & ";" & mstrDis

        str = str & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
        str = str & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex

        MdiMain.DRAWOUT(5, str, strPath)
        ' Dir returns an empty string when the rendered file is missing, and then the previous
        ' picture stays.
        If Dir(strPath & "yCAL_BEAM_H.WMF") <> "" Then
            '设置picturebox的照片
            Dim oldImage As Image = PictureEdit1.Image
            ' The bytes are read into a MemoryStream instead of using Image.FromFile, so the file
            ' is not kept locked and the next DRAWOUT call can overwrite it.
            PictureEdit1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(strPath & "yCAL_BEAM_H.WMF")))
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureEdit1.Image Then oldImage.Dispose()
        End If



    End Sub

End Class
