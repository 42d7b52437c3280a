' Writes the T-beam unloading form's inputs to a fixed-order text data file in the CFG folder, one
' padded value per line, and handles this form's buttons and popups. SaveDataToFile reads each
' value with FindValue and getdata, formats it, and prints it in a set order. It substitutes
' defaults when some entries are absent, and MainBeam and SecondBeam append their own lines to the
' same open file. Several handlers share the global gstrReturnVal, which another form fills before
' this form reads it back.
Option Explicit On
Partial Public Class frmUnloadMatterTBeam
    Inherits BaseForm

    ''' <summary>
    ''' Returns True only when every line was written. It returns False when no CFG path exists or
    ''' when any runtime error jumps to the handler.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo line
        Dim fn%
        Dim strPath$

        ' An empty path stops the method before any file is opened.
        strPath = getCFGPath()
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", vbExclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' The result is set to True before writing, so the error handler must reset it to False
        ' when a write fails.
        SaveDataToFile = True
        fn = FreeFile()
        ' Output mode replaces any earlier file. No keys are written, so each value is known only
        ' by its line position, and inserting or reordering a line shifts every later one.
        FileOpen(fn, strPath & "CAL_TPANKOUZCJ.DAT", OpenMode.Output)
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式规范选择", "")), 15, "#", True))   '盘扣式规范选择
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式结构重要性系数", "")), 15, "#", True)) '盘扣式结构重要性系数
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式承载力设计值调整系数", "")), 15, "#", True)) '盘扣式承载力设计值调整系数
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式支架跨数", "")), 15, "#", True)) '盘扣式支架跨数

        PrintLine(fn, formatStr(getdata(FindValue("盘扣式顶部竖向栏杆围挡的高度", "")), 15, "#", True)) '盘扣式顶部竖向栏杆围挡的高度

        PrintLine(fn, formatStr(getdata(FindValue("盘扣式堆放荷载", "")), 15, "#", True)) '盘扣式堆放荷载
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式钢管强度折减系数2", "")), 15, "#", True)) '盘扣式钢管强度折减系数
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式横向间距与排距s", "")), 15, "#", True))  '盘扣式横向间距与排距s
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立柱纵向间距s", "")), 15, "#", True))      '盘扣式立柱纵向间距s
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式脚手架步距s", "")), 15, "#", True))            '盘扣式脚手架步距s
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式脚手架顶层步距s", "")), 15, "#", True))            '盘扣式脚手架顶层步距s
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆钢管直径2", "")), 15, "#", True))         '盘扣式立杆钢管直径
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆钢管壁厚2", "")), 15, "#", True))        '盘扣式立杆钢管壁厚
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆钢管材质2", "")), 15, "#", True))         '盘扣式立杆钢管材质
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式水平杆钢管直径2", "")), 15, "#", True))         '盘扣式水平杆钢管直径
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式水平杆钢管壁厚2", "")), 15, "#", True))        '盘扣式水平杆钢管壁厚
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式水平杆钢管材质2", "")), 15, "#", True))         '盘扣式水平杆钢管材质
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式脚手架搭设高度2", "")), 15, "#", True))   '盘扣式脚手架搭设高度
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式脚手架搭设宽度2", "")), 15, "#", True))   '盘扣式脚手架搭设宽度

        PrintLine(fn, formatStr(getdata(FindValue("是否计算风载2", "")), 15, "#", True))             '盘扣式脚手架是否计算风载
        ' A -1 from FindValue is treated as a missing wind-pressure entry. In that case the three
        ' wind lines get the fixed values 0.3, 0.24 and 1.2, so the line count stays the same.
        If FindValue("基本风压2", "") = -1 Then
            PrintLine(fn, formatStr("0.3", 15, "#", True))             '盘扣式脚手架 基本风压
            PrintLine(fn, formatStr("0.24", 15, "#", True))             '盘扣式脚手架 风荷载本体系数
            PrintLine(fn, formatStr("1.2", 15, "#", True))             '盘扣式脚手架风荷载高度变化系数
        Else
            PrintLine(fn, formatStr(getdata(FindValue("基本风压2", "")), 15, "#", True))  '盘扣式脚手架 基本风压
            PrintLine(fn, formatStr(getdata(FindValue("风荷载体型系数2", "")), 15, "#", True))   '盘扣式脚手架 风荷载本体系数
            PrintLine(fn, formatStr(getdata(FindValue("风荷载高度变化系数2", "")), 15, "#", True))            '盘扣式脚手架风荷载高度变化系数
        End If
        PrintLine(fn, formatStr(getdata(FindValue("支架是否算地基2", "")), 15, "#", True))            '支架是否计算地基
        PrintLine(fn, formatStr(getdata(FindValue("支架地基承载力标准值2", "")), 15, "#", True)) '支架地基承载力标准值
        PrintLine(fn, formatStr(getdata(FindValue("支架基础底面面积2", "")), 15, "#", True)) '支架基础底面面积
        PrintLine(fn, formatStr(getdata(FindValue("支架脚手架地基承载力调整系数2", "")), 15, "#", True))   '盘扣式脚手架地基承载力调整系数
        ' When the panel method entry is missing, "1" is written so the line is never skipped.
        If FindValue("盘扣式面板计算方法2", "") <> -1 Then
            PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板计算方法2", "")), 15, "#", True))      '盘扣式面板计算方法
        Else
            PrintLine(fn, formatStr("1", 15, "#", True))
        End If
        ' The timber method line gets the same "1" fallback as the panel method line.
        If FindValue("盘扣式木方计算方法2", "") <> -1 Then
            PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方计算方法2", "")), 15, "#", True))  '盘扣式木方计算方法
        Else
            PrintLine(fn, formatStr("1", 15, "#", True))
        End If
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆伸出长度2", "")), 15, "#", True))  '盘扣式立杆伸出长度
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆计算长度修正系数", "")), 15, "#", True))  '盘扣式立杆计算长度修正系数
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式立杆顶层步距修正系数", "")), 15, "#", True))  '盘扣式立杆顶层步距修正系数
        ' These two lines are literal strings of 15 characters, the same width passed to formatStr
        ' elsewhere.
        PrintLine(fn, "1.00###########")
        PrintLine(fn, "1.00###########")  '盘扣式抗风倾覆专用计算长
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方的间隔距离2", "")), 15, "#", True))  '盘扣式木方的间隔距离
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板计算宽度2", "")), 15, "#", True))  '盘扣式面板计算宽度
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式模板自重2", "")), 15, "#", True))       '盘扣式模板自重
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式混凝土和钢筋自重2", "")), 15, "#", True))           '盘扣式混凝土和钢筋自重
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式楼板现浇厚度2", "")), 15, "#", True))      '盘扣式楼板现浇厚度

        PrintLine(fn, formatStr(getdata(FindValue("盘扣式倾倒混凝土的荷载标准值2", "")), 15, "#", True)) '盘扣式倾倒混凝土的荷载标准值
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式施工均布荷载标准值2", "")), 15, "#", True))     '盘扣式施工均布荷载标准值
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板厚度", "")), 15, "#", True))     '盘扣式面板厚度
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板剪切强度", "")), 15, "#", True))     '盘扣式面板剪切强度
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板抗弯强度", "")), 15, "#", True))     '盘扣式面板抗弯强度
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式面板弹性模量", "")), 15, "#", True))     '盘扣式面板弹性模量
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方剪切强度", "")), 15, "#", True))     '盘扣式木方剪切强度
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方抗弯强度", "")), 15, "#", True))     '盘扣式木方抗弯强度
        PrintLine(fn, formatStr(getdata(FindValue("盘扣式木方弹性模量", "")), 15, "#", True))     '盘扣式木方弹性模量
        '-----------------支架的主次梁
        Call MainBeam(fn, True)
        ' The main and secondary beam routines write into the still-open file number. They must
        ' run at this point, between the timber data and the slab data, and before FileClose.
        Call SecondBeam(fn, True)
        '-----------------支架是否算楼板
        PrintLine(fn, formatStr(getdata(FindValue("支架是否算楼板", "")), 15, "#", True)) '支架是否算楼板
        ' The stored rebar grade is shifted up by one before writing. For example, "0" becomes
        ' "1", and a non-numeric value gives Val 0, which also writes "1".
        PrintLine(fn, formatStr(CStr(Val(getdata(FindValue("钢筋级别", ""))) + 1), 15, "#", True)) '钢筋级别
        PrintLine(fn, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True)) '楼板的混凝土号
        PrintLine(fn, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True)) '每标准层施工天数
        PrintLine(fn, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))  '每平方米楼板截面的钢筋面积
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True)) '计算楼板的宽度
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True)) '计算楼板的厚度
        PrintLine(fn, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True)) '计算楼板的跨度
        FileClose(fn)
        Exit Function
line:
        ' Shows the runtime error text and closes the file number so a failed save does not leave
        ' the file open.
        MsgBox(Err.Description, vbExclamation, "错误")
        SaveDataToFile = False
        FileClose(fn)
    End Function

    ''' <summary>
    ''' Only the button at index 1 opens the load parameter form; other buttons of the editor do
    ''' nothing here.
    ''' </summary>
    Private Sub ComboBoxEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        If e.Button.Index = 1 Then
            frmHeZaiParam.ShowMe()
        End If
    End Sub

    Private Sub ButtonEdit1_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        MsgBox("木方贴在模板的边为截面宽度!", vbOKOnly, "提示")
    End Sub

    ''' <summary>
    ''' gstrReturnVal is cleared before the dialog opens, so a value left from an earlier selection
    ''' cannot overwrite the text. Only a non-empty result changes ButtonEdit3.
    ''' </summary>
    Private Sub ButtonEdit3_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit3.ButtonClick
        gstrReturnVal = ""
        frmTable.ShowDialog(frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit3.Text = gstrReturnVal
        End If
    End Sub

    Private Sub SetTips(strT As String)
        WriteTip(strT)
    End Sub

    ''' <summary>
    ''' Adds "bmp\" when app.path already ends in a backslash, and "/bmp/" otherwise, then loads the
    ''' slab picture from that folder.
    ''' </summary>
    Private Sub loadpic()
        Dim strFile As String
        strFile = app.path
        If Strings.Right(strFile, 1) = "\" Then
            strFile = strFile & "bmp\"
        Else
            strFile = strFile & "/bmp/"
        End If

        PictureEdit1.Image = Image.FromFile(strFile & "SlabPK.bmp")
    End Sub

    Private Sub setControl()
        ' Shows the wind check box inside the embedded wind control.
        Wind_JSJ2.CheckEdit1.Visible = True
    End Sub

    ''' <summary>
    ''' Runs after a selection form has set gstrReturnVal. A non-empty value fills
    ''' PopupContainerEdit6 and closes its popup, while an empty one leaves the popup open and the
    ''' text unchanged.
    ''' </summary>
    Public Overrides Sub TuoLangMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit6.Text = gstrReturnVal
            PopupContainerEdit6.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as TuoLangMatter, applied to the secondary-beam popup PopupContainerEdit1.
    ''' </summary>
    Public Overrides Sub SecondBeamMatter()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Private Sub SimpleButton4_Click(sender As System.Object, e As System.EventArgs)
        frmMatterSelect.ShowMe()
    End Sub

    ''' <summary>
    ''' Passes the bmp folder, the application folder, the code 808 and this form to WriteBook,
    ''' which builds the output document.
    ''' </summary>
    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        '打印作成word文档
        Call gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "") '打印作成word文档
    End Sub

    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs)
        frmStructSafeCoff.ShowMe(0)
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub
End Class
