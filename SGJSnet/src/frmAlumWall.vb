' Gathers inputs for a formwork support and slab calculation, writes them one value per line to a
' data file in the CFG folder, and then has gclsOutPut build the result book. Calc is the entry
' point. It runs the checks and the version gate, then UpdateData, then SaveDataToFile, and calls
' WriteBook only after the save succeeds. SaveDataToFile reads each named parameter through
' FindValue and getdata, so the order of its calls sets the line order of the file. The ButtonEdit
' handlers open frmParamShow and read the chosen value back through the shared gstrReturnVal.
Partial Public Class frmAlumWall
    Inherits BaseForm

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnStructCoff As System.Windows.Forms.Button
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents TextEdit6 As DevExpress.XtraEditors.TextEdit
    Public WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents TextEdit9 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Public WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents TextEdit31 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents TextEdit24 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents TextEdit10 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents XtraTabControl2 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage5 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureEdit2 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents XtraTabPage6 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PictureEdit3 As DevExpress.XtraEditors.PictureEdit

    ''' <summary>
    ''' Sets up the combo first, then shows the form as an MDI child of MdiMain.frmM.
    ''' </summary>
    Public Function ShowMe(Optional ByVal blnWK As Integer = 0) As Boolean

        Call setCombo1()

        Me.MdiParent = MdiMain.frmM
        Me.Show()

    End Function

    Public Overrides Sub Calc(calType As Integer)

        ' A run-time error in any later step stops Calc; the handler at the end shows its
        ' message.
        On Error GoTo LError

        ' Each check returns False to stop. Nothing is saved in that case, and no message is shown
        ' here.
        If CheckData() = False Then Exit Sub
        If SlabCheckData() = False Then Exit Sub '添加对钢筋级别的检查语句

        ' If the version check fails, frmMsg is shown modally and Calc stops before any file is
        ' touched.
        If MdiMain.gUpdateCheck("v6.0") = False Then
            frmMsg.ShowDialog()
            Exit Sub
        End If

        ' Runs before SaveDataToFile, so anything it sets is in place when the parameters are
        ' read.
        UpdateData(True, Me)

        ' On success, an existing CAL_XXXX.DAT in the CFG folder is deleted. Dir returns an empty
        ' string when the file is absent, so Kill only runs on a file that exists.
        If SaveDataToFile() = True Then   '保存数据成功
            If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
                Kill(getCFGPath() & "CAL_XXXX.DAT")
            End If

        Else '数据保存失败
            MsgBox(Err.Description, vbExclamation + vbOKOnly, "错误")
            Exit Sub
        End If

        ' Takes the bmp folder and the application folder as paths, both built with a trailing
        ' backslash, plus the number 610 and this form.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 610, Me, "")
        ' Leaves before the LError label, so the handler runs only after an error.
        Exit Sub
LError:
        MsgBox(Err.Description, vbExclamation + vbOKOnly, "错误")

    End Sub

    Private Function CheckData() As Boolean
        CheckData = False

        CheckData = True
    End Function

    Private Function SlabCheckData() As Boolean
        SlabCheckData = True
    End Function

    ''' <summary>
    ''' gstrReturnVal is cleared first, so an empty value after the dialog means nothing was picked.
    ''' A picked value is divided by 1000 and shown with two decimals: "2050" becomes "2.05".
    ''' </summary>
    Private Sub ButtonEdit2_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit2.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then
            ButtonEdit2.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Same flow as ButtonEdit2, with the same parameter code, but the result goes into
    ''' ButtonEdit4.
    ''' </summary>
    Private Sub ButtonEdit4_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit4.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1060", True)
        If gstrReturnVal <> "" Then
            ButtonEdit4.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    ''' <summary>
    ''' Same flow, but it asks frmParamShow for code 1062 and fills ButtonEdit5.
    ''' </summary>
    Private Sub ButtonEdit5_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit5.ButtonClick
        gstrReturnVal = ""
        frmParamShow.ShowMe2("1062", True)
        If gstrReturnVal <> "" Then
            ButtonEdit5.Text = Format(c2dbl(gstrReturnVal) / 1000, "0.00")
        End If
    End Sub

    Private Sub setControl()

    End Sub

    ''' <summary>
    ''' Puts the form at the top-left of its parent and resets glngSign to 10 and m_nGuiFan to 0. It
    ''' then loads the pictures before setting up the combo and the controls.
    ''' </summary>
    Private Sub frmSupportBan_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Left = 0
        Me.Top = 0
        glngSign = 10
        m_nGuiFan = 0
        Call loadpic()
        Call setCombo1()
        Call setControl()
    End Sub

    ''' <summary>
    ''' app.path may or may not end in a backslash, so one is added only when missing. Both "X" and
    ''' "X\" give "X\bmp\". Image.FromFile raises an exception if either file is missing.
    ''' </summary>
    Private Sub loadpic()
        Dim strPath As String
        strPath = app.path
        If Strings.Right(strPath, 1) = "\" Then
            strPath = strPath & "bmp\"
        Else
            strPath = strPath & "\bmp\"
        End If
        PictureEdit2.Image = Image.FromFile(strPath & "LvSlab1.png")
        PictureEdit3.Image = Image.FromFile(strPath & "LvSlab2.jpg")
    End Sub


    Private Sub setCombo1()


    End Sub

    ''' <summary>
    ''' Any run-time error jumps to LError. There the message is shown, False is returned and the
    ''' file number is closed.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        On Error GoTo LError
        Dim strPath As String
        Dim i As Integer
        strPath = getCFGPath()
        ' Without a CFG path, the function warns and returns False before any file is opened.
        If strPath = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ' The result is set to True before writing, so a run that reaches Exit Function reports
        ' success.
        SaveDataToFile = True
        i = FreeFile()

        ' Output mode creates the file or empties an existing one, so each save replaces the whole
        ' file.
        FileOpen(i, strPath & "CAL_TTemplate.DAT", OpenMode.Output)

        ' Every record goes through the same formatStr call with width 15, "#" and True. Keeping
        ' one call per line keeps the line order fixed.
        PrintLine(i, formatStr(getdata(FindValue("钢管强度折减系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("横向间距与排距", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("横立柱纵向间距", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("梁底横向钢管距离", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("脚手架步距", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("脚手架搭设高度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("立杆上端伸出至模板支撑点的长度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("模板自重", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("混凝土和钢筋自重", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("楼板现浇厚度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("倾倒混凝土的荷载标准值", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("施工均布荷载标准值", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架是否算楼板", "")), 15, "#", True))
        '****************************************************************************************************
        '计算楼板

        '***************************************************************************************************
        PrintLine(i, formatStr(CStr(Val(getdata(FindValue("钢筋级别", ""))) + 1), 15, "#", True))
        ' The line above writes the steel grade as Val of its stored value plus one, so a stored 2
        ' is written as 3. Text that Val cannot read counts as 0 and is written as 1.
        PrintLine(i, formatStr(getdata(FindValue("楼板的混凝土号", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("每标准层施工天数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("每平方米楼板截面的钢筋面积", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的宽度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的厚度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("计算楼板的跨度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("施工平均温度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("钢管外径", "")), 15, "#", True))

        ' SecondBeam writes to the same open file number, so its output sits between the slab
        ' records and the timber records.
        Call SecondBeam(i, False) '次梁
        PrintLine(i, formatStr(getdata(FindValue("模板支架木方的间隔距离", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("扣式面板厚度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("扣式面板剪切强度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("扣式面板抗弯强度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("扣式面板弹性模量", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("扣式木方剪切强度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("扣式木方抗弯强度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("扣式木方弹性模量", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("模板支架支架梁底支撑形式", "")), 15, "#", True))
        ' MainBeam also writes through file number i. Its lines come right after the support-form
        ' record.
        Call MainBeam(i, False) '主梁
        '木方计算方法-20090302
        If FindValue("木方计算方法", "") <> -1 Then
            PrintLine(i, formatStr(getdata(FindValue("木方计算方法", "")), 15, "#", True))
        Else
            ' FindValue returns -1 when the name is absent, and "1" is written instead, so the
            ' line count stays the same.
            PrintLine(i, formatStr("1", 15, "#", True))
        End If

        ' With no wind pressure entry, fixed values for pressure, shape factor and height factor
        ' are written. These keep the three records in place.
        If FindValue("基本风压", "") = -1 Then
            PrintLine(i, formatStr("0.3", 15, "#", True))
            PrintLine(i, formatStr("0.24", 15, "#", True))
            PrintLine(i, formatStr("1.2", 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("基本风压", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("风荷载体型系数", "")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("风荷载高度变化系数", "")), 15, "#", True))
        End If

        ' A missing temperature-difference entry is written as "2.0".
        If FindValue("钢管的计算温差", "") = -1 Then
            PrintLine(i, formatStr("2.0", 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("钢管的计算温差", "")), 15, "#", True))
        End If

        PrintLine(i, formatStr(getdata(FindValue("满堂单层模板支架", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("扣件抗滑移系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("柱模板面板计算方式", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("满堂楼板面板计算宽度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("剪刀撑", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支撑架用途", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("大型设备结构构件荷载", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架是否剪刀撑", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架纵向跨数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架横向跨数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架扫地杆高度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("结构重要性系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架是否算地基", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架地基承载力标准值", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架基础底面面积", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架脚手架地基承载力调整系数", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("模板支撑架顶部竖向栏杆围挡的高度", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("堆放荷载标准值", "")), 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("支架顺风向跨数", "")), 15, "#", True))
        ' The file is closed only on the normal path; the error path closes it again under LError.
        FileClose(i)
        Exit Function
LError:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, "错误")
        ' False tells Calc that saving failed.
        SaveDataToFile = False
        FileClose(i)
    End Function


End Class
