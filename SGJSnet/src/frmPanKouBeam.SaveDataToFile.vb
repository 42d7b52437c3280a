' Saves the beam-formwork inputs for the calculation into CAL_TPANKOUBEAM.DAT in the CFG
' directory, one value per line, and also holds the form's button and popup handlers.
' SaveDataToFile takes each value through Data.FindValue and getdata. It writes fixed values at
' some positions and defaults for optional keys, and hands the open file number to MainBeam
' partway through. Several handlers share gstrReturnVal: a dialog or selector fills it, and the
' form copies it into a control only when it is non-empty.
Partial Public Class frmPanKouBeam
    Inherits BaseForm

    Private Function SaveDataToFile() As Boolean

        ' Any runtime error after this point jumps to Ln, which shows the error text, closes the
        ' file and returns False.
        On Error GoTo Ln
        Dim iFF As Integer
        Dim sDataPath As String
        Dim bReturnVal As Boolean

        ' An empty path stops the save before any file is opened. The file name is appended
        ' directly, so the path must already end with a separator.
        sDataPath = getCFGPath() '数据文件目录
        If sDataPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "错误")
            Return False
        End If

        bReturnVal = True
        ' FreeFile supplies an unused file number, and every write below goes through that number.
        ' OpenMode.Output replaces any existing file.
        iFF = FreeFile()
        FileOpen(iFF, sDataPath & "CAL_TPANKOUBEAM.DAT",
                OpenMode.Output, OpenAccess.Default, OpenShare.Default)

        ' The file is positional: each PrintLine adds exactly one line, so inserting, dropping or
        ' reordering a line shifts every later value.
        PrintLine(iFF, getdata(Data.FindValue("盘扣式规范选择")))  '规范选择
        PrintLine(iFF, getdata(Data.FindValue("盘扣式结构重要性系数"))) '计算结构重要性系数
        PrintLine(iFF, getdata(Data.FindValue("盘扣式支架跨数"))) '支架跨数
        PrintLine(iFF, getdata(Data.FindValue("盘扣式脚手架搭设宽度垂直风荷载方向1"))) '脚手架搭设宽度（垂直风荷载方向）
        PrintLine(iFF, getdata(Data.FindValue("盘扣式顶部竖向栏杆围挡的高度"))) '顶部竖向栏杆围挡的高度
        PrintLine(iFF, getdata(Data.FindValue("盘扣式堆放荷载")))  '堆放荷载
        PrintLine(iFF, getdata(Data.FindValue("钢管强度折减系数1"))) '钢管强度折减系数1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式立杆梁跨度方向间距1"))) '立杆梁跨度方向间距
        PrintLine(iFF, getdata(Data.FindValue("盘扣式梁两侧立杆间距1"))) '梁两侧立杆的间距
        PrintLine(iFF, getdata(Data.FindValue("盘扣式梁底支撑木方间距1"))) '梁底支撑木方间距
        PrintLine(iFF, "7") '横杆最上端中间为1步
        PrintLine(iFF, getdata(Data.FindValue("盘扣式脚手架步距1")))  '脚手架步距1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式脚手架搭设高度1"))) '脚手架搭设高度1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式脚手架搭设宽度1")))  '脚手架搭设宽度1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式立杆伸出长度1"))) '立杆伸出长度1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式立杆计算长度修正系数"))) '立杆计算长度修正系数
        PrintLine(iFF, getdata(Data.FindValue("盘扣式模板自重1"))) '模板自重1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式混凝土和钢筋自重1"))) '混凝土和钢筋自重1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式梁载面宽度1"))) '梁截面宽度1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式梁载面高度1"))) '梁截面高度1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式倾倒混凝土的荷载标准值1"))) '倾倒混凝土的荷载标准值1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式施工均布荷载标准值1"))) '施工均布荷载标准值1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式立杆钢管类型1"))) '立杆钢管类型1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式横向横杆钢管类型1")))  '横向横杆钢管类型1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式纵向横杆钢管类型1"))) '纵向横杆钢管类型1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式跨间横杆钢管类型1"))) '跨间横杆钢管类型1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式单跨间横杆根数1"))) '单跨间横杆根数1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式双槽钢托梁型号1"))) '双槽钢托梁型号1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式梁底木方宽度1"))) '梁底木方宽度1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式梁底木方高度1"))) '梁底木方高度1
        PrintLine(iFF, "2") '梁底木方根数2
        PrintLine(iFF, getdata(Data.FindValue("盘扣式梁底支撑木方长度1"))) '梁底支撑木方长度1
        PrintLine(iFF, getdata(Data.FindValue("盘扣式面板厚度")))  '面板厚度
        PrintLine(iFF, getdata(Data.FindValue("盘扣式面板剪切强度"))) '面板剪切强度
        PrintLine(iFF, getdata(Data.FindValue("盘扣式面板抗弯强度"))) '面板抗弯强度
        PrintLine(iFF, getdata(Data.FindValue("盘扣式面板弹性模量"))) '面板弹性模量
        PrintLine(iFF, getdata(Data.FindValue("盘扣式木方剪切强度"))) '木方剪切强度
        PrintLine(iFF, getdata(Data.FindValue("盘扣式木方抗弯强度"))) ' 木方抗弯强度
        PrintLine(iFF, getdata(Data.FindValue("盘扣式木方弹性模量"))) '木方弹性模量

        ' MainBeam keeps writing to the same open file number, so its lines sit between the wood
        ' properties and the fixed values below, and this call must stay here.
        MainBeam(iFF, False)

        PrintLine(iFF, "0") '立杆附加角度
        PrintLine(iFF, "4") '荷载组合系数砖2、钢4
        ' The empty line still takes up one position and must be kept.
        PrintLine(iFF, "") '空行
        PrintLine(iFF, "0") ' 钢筋混凝土规范
        PrintLine(iFF, "0.2") '修正系数
        PrintLine(iFF, "0.5") '测点相对标高
        PrintLine(iFF, "0") '纵向水平、剪刀撑
        '木方计算方法
        If Data.FindValue("木方计算方法") <> -1 Then
            ' When the key is missing, the default "1" goes through the same formatStr call, so
            ' the line has the same form either way.
            PrintLine(iFF, formatStr(getdata(Data.FindValue("木方计算方法")), 15, "#"))
        Else
            PrintLine(iFF, formatStr("1", 15, "#"))
        End If

        '风荷载计算
        If Data.FindValue("基本风压") = -1 Then
            PrintLine(iFF, "0.2")
            PrintLine(iFF, "0.24")
            PrintLine(iFF, "1.2")
        Else
            PrintLine(iFF, getdata(Data.FindValue("基本风压")))
            PrintLine(iFF, getdata(Data.FindValue("风荷载体型系数")))
            PrintLine(iFF, getdata(Data.FindValue("风荷载高度变化系数")))
        End If

        ' 是否算地基
        If Data.FindValue("支架是否算地基") = -1 Then
            PrintLine(iFF, "0")
            PrintLine(iFF, "170")
            PrintLine(iFF, "0.25")
            PrintLine(iFF, "0.4")
        Else
            PrintLine(iFF, getdata(Data.FindValue("支架是否算地基")))
            PrintLine(iFF, getdata(Data.FindValue("支架地基承载力标准值")))
            PrintLine(iFF, getdata(Data.FindValue("支架基础底面面积")))
            PrintLine(iFF, getdata(Data.FindValue("支架脚手架地基承载力调整系数")))
        End If

        FileClose(iFF)
        Return bReturnVal

' This label is reached only through On Error, never by falling through, because the normal path
' returns above it.
Ln:
        MsgBox(Err.Description,
          MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, "错误")
        bReturnVal = False
        FileClose(iFF)
        Return bReturnVal
    End Function

    Private Sub ComboBoxEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs)
        ' Only button index 1 reacts. Every other button of the editor is ignored here.
        If e.Button.Index = 1 Then   '单击添加按钮
            frmHeZaiParam.ShowMe()
        End If
    End Sub
    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs)
        Call frmMatterSelect.ShowMe() '脱模剂
    End Sub
    Public Overrides Sub TuoLangMatter() '脱模剂
        ' An empty gstrReturnVal leaves the text and the open popup unchanged.
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub
    Public Overrides Sub MuFangSel() '木方
        PopupContainerEdit2.ClosePopup()
    End Sub
    Private Sub loadpic()
        '图片
        Dim strPath As String
        strPath = app.path()
        ' The separator style follows the end of the app path. For example, "C:\App\" gives
        ' "C:\App\bmp\pk_bmp.bmp", while "C:\App" gives "C:\App/bmp/pk_bmp.bmp".
        If Microsoft.VisualBasic.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "/bmp/"
        End If
        ' Image.FromFile throws if the bitmap is missing, and this method has no error handling of
        ' its own.
        PictureEdit1.Image = System.Drawing.Image.FromFile(strPath & "pk_bmp.bmp")
    End Sub
    Private Sub setControl()
        Wind_JSJ2.CheckEdit1.Visible = False
    End Sub
    Private Sub ButtonEdit6_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit6.ButtonClick '计算高度
        ' Clearing gstrReturnVal first means a dialog closed without a choice leaves ButtonEdit6
        ' as it was, instead of reapplying a stale value.
        gstrReturnVal = ""
        ' ShowDialog blocks until frmTable closes, so gstrReturnVal is read only after the user
        ' has finished.
        frmTable.ShowDialog(MdiMain.frmM)
        If gstrReturnVal <> "" Then
            ButtonEdit6.Text = gstrReturnVal
        End If
    End Sub
    Private Sub SimpleButton3_Click(sender As Object, e As EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub
    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

End Class
