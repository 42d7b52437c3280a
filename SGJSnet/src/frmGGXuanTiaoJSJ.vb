' Draws a live side-view sketch of a steel beam projecting from a wall, with upper ropes or lower
' struts, scaffold poles, ledgers and ties, and passes the form's inputs to an external solver.
' Almost every input change calls Picture1.Refresh; the Paint handler then runs DrawPic, which
' reads this form's controls and the fields of the JsJ_DS1 panel. Calc checks that some support is
' chosen, runs UpdateData, writes CAL_TXUANTIAO.DAT in a fixed line order through SaveDataToFile,
' then runs JS.exe. If CAL_XXXX.DAT appears, Calc produces the report and deletes both files.
' setControl and Combo1Click keep enabled states, labels and default values in step with the
' support check boxes and combo boxes.
Partial Public Class frmGGXuanTiaoJSJ
    ''' <summary>
    ''' Replaced by a new ClsDrawer on every paint, so it keeps no drawing state from one paint to
    ''' the next.
    ''' </summary>
    Private m_clsDraw As ClsDrawer
    ''' <summary>
    ''' Set to 41 on Load and copied into the global glngSign at the start of Calc.
    ''' </summary>
    Private m_glngSign As Integer
    ''' <summary>
    ''' In drawing units the wall is x = 0, the building side is positive x, and the beam and poles
    ''' lie at negative x. Heights run from 0 to 7.5 above the beam. Every value is read again from
    ''' the controls on each call, so the method's only input is e.
    ''' </summary>
    Private Sub DrawPic(ByVal e As PaintEventArgs)
        m_clsDraw = New ClsDrawer
        m_clsDraw.e = e
        Dim N As Double
        Dim LanganNum As Long
        Dim nNum As Integer
        Dim X As Double, X1 As Double, X2 As Double
        Dim i As Integer
        Dim Y As Double
        ' This index chooses the tie spacing used by the Select Case at the end.
        LanganNum = JsJ_DS1.ComboBoxEdit3.SelectedIndex
        Dim l计算长度 As Double = c2dbl(JsJ_DS1.TextEdit1.Text)
        Dim 立杆步距 As Double = c2dbl(JsJ_DS1.TextEdit3.Text)
        Dim L计算跨度 As Double = c2dbl(JsJ_DS1.TextEdit5.Text)

        ' At index 0 there is one row of poles: N becomes -1 and the span is forced to 0, so the
        ' only pole is at -l计算长度. Any other index gives N = 0 and two poles.
        If JsJ_DS1.ComboBoxEdit2.SelectedIndex = 0 Then
            N = -1
            L计算跨度 = 0
        Else
            N = 0
        End If

        Dim X第一道与墙离 As Double = c2dbl(TextEdit1.Text)
        Dim X锚固长度 As Double = c2dbl(TextEdit2.Text)
        Dim 上部Y As Double = c2dbl(TextEdit10.Text)
        Dim 道数 As Long = Val(SpinEdit1.Text)
        Dim 步距 As Double = c2dbl(TextEdit9.Text)
        Dim 排距 As Double = c2dbl(TextEdit8.Text)
        Dim 下部距离 As Double = c2dbl(TextEdit11.Text)

        ' This line is drawn with raw Graphics before CreateCoordinate runs. The LineP2P calls
        ' before and after the coordinate setup draw the same wall segment.
        e.Graphics.DrawLine(Pens.Yellow, 0, -10, 0, 10)
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(Color.Brown), 3)
        ' The origin is placed at three-quarters of the width and half the height, which leaves
        ' most of the picture for the negative-x side. The arguments 10 and 10 are passed as the
        ' scale.
        m_clsDraw.CreateCoordinate(Me.Picture1.Width * 3 / 4, Me.Picture1.Height * 1 / 2, 10, 10)
        m_clsDraw.LineP2P(0, -8, 0, 8, ColorTranslator.ToWin32(Color.Brown), 3)
        ''建筑物示意
        For Y = 7.5 To -7.5 Step -0.5
            m_clsDraw.LineEx(0, Y, 1.2, 315, ColorTranslator.ToWin32(RGB(0, 255, 0)), 0)
        Next
        ' The beam lies on y = 0 and runs from +X锚固长度 inside the building to -X第一道与墙离 outside the
        ' wall.
        m_clsDraw.LineP2P(X锚固长度, 0, -1 * X第一道与墙离, 0, ColorTranslator.ToWin32(RGB(255, 32, 0)), 4)
        If CheckEdit1.Checked = True Then
            ' In mode 0 every rope starts at the same wall point (0, 上部Y). Rope i meets the beam
            ' at x = -((i-1)*步距 + 排距), so the ropes fan out from one point.
            If ComboBoxEdit11.SelectedIndex = 0 Then
                For i = 1 To 道数
                    m_clsDraw.LineP2P(0, 上部Y, -1 * ((i - 1) * 步距 + 排距), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            ElseIf ComboBoxEdit11.SelectedIndex = 1 Then
                ' In mode 1, 上部Y is an angle in degrees. Each rope rises Y = distance *
                ' tan(angle), so all ropes are parallel. Example with 排距 1.5, 步距 1.2 and 30
                ' degrees: rope 1 is at x = -1.5 with Y ≈ 0.87, and rope 2 is at x = -2.7 with Y ≈
                ' 1.56.
                For i = 1 To 道数
                    Y = ((i - 1) * 步距 + 排距) * (Math.Tan(上部Y * Math.PI / 180))
                    m_clsDraw.LineP2P(0, Y, -1 * ((i - 1) * 步距 + 排距), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            End If

        End If
        ' The lower struts mirror the upper ropes below the beam, using negative y. 下部距离 is read
        ' as a distance or an angle according to ComboBoxEdit12.
        If CheckEdit2.Checked = True Then
            If ComboBoxEdit12.SelectedIndex = 0 Then
                For i = 1 To 道数
                    m_clsDraw.LineP2P(0, -下部距离, -1 * ((i - 1) * 步距 + 排距), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            ElseIf ComboBoxEdit12.SelectedIndex = 1 Then
                For i = 1 To 道数
                    Y = ((i - 1) * 步距 + 排距) * (Math.Tan(下部距离 * Math.PI / 180))
                    m_clsDraw.LineP2P(0, -Y, -1 * ((i - 1) * 步距 + 排距), 0, ColorTranslator.ToWin32(Color.White), 2)
                Next
            End If
        End If


        Y = -L计算跨度
        ' N is the Double -1 or 0, and Not converts it to Long: Not -1 gives 0 (False) and Not 0
        ' gives -1 (True). So the inner pole is drawn only in the two-row layout.
        If Not N Then
            m_clsDraw.LineP2P(Y, 0, Y, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
        End If
        ' The outer pole is at -(L计算跨度 + l计算长度); with one row this is simply -l计算长度.
        Y = -L计算跨度 - l计算长度
        m_clsDraw.LineP2P(Y, 0, Y, 7.5, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
        Y = -(L计算跨度 + l计算长度)
        ' Ledgers extend 0.5 past the outer pole. In the two-row case X2 works out to -L计算跨度 +
        ' 0.5. In the one-row case X2 is reset so the ledger ends 0.5 inside the outer pole.
        X1 = Y - 0.5
        X2 = Y + l计算长度 + 0.5
        If N <> 0 Then
            X2 = Y + 0.5
        End If
        X = 0.5
        nNum = 0
        ' Ledger heights start at 0.5 and increase by 立杆步距 up to 7.5. The loop is skipped when the
        ' step is zero or negative, because X would never grow. Example: a step of 1.8 gives
        ' heights 0.5, 2.3, 4.1 and 5.9, so four ledgers.
        Do Until X > 7.5 Or 立杆步距 <= 0
            m_clsDraw.LineP2P(X2, X, X1, X, ColorTranslator.ToWin32(RGB(0, 225, 0)), 2)
            X = X + 立杆步距
        Loop

        ' X restarts at 0.5. nNum is still 0 because the ledger loop does not count.
        X = 0.5

        ' Ties run from the wall to X2 at the ledger heights: indexes 2, 5 and 8 tie at every
        ' height, 1, 4 and 7 at every second height, and 0, 3 and 6 at every third. Any other
        ' index draws no ties. The nNum > 30 limit stops after 31 heights, so a zero or negative
        ' step cannot loop forever.
        Select Case LanganNum
            Case 2, 5, 8
                Do Until X > 7.5 Or nNum > 30
                    m_clsDraw.LineP2P(0, X, X2, X, ColorTranslator.ToWin32(Color.Yellow), 0)
                    X = X + 立杆步距
                    nNum = nNum + 1
                Loop

            Case 1, 4, 7
                Do Until X > 7.5 Or nNum > 30
                    ' This is true only for even nNum, so ties go at heights 0, 2, 4 and so on in
                    ' counting order.
                    If Int(nNum / 2) = nNum / 2 Then
                        m_clsDraw.LineP2P(0, X, X2, X, ColorTranslator.ToWin32(Color.Yellow), 0)
                    End If
                    X = X + 立杆步距
                    nNum = nNum + 1
                Loop

            Case 0, 3, 6
                Do Until X > 7.5 Or nNum > 30
                    ' Example with a step of 1.8: ties are drawn at 0.5 and 5.9, where nNum is 0
                    ' and 3.
                    If Int(nNum / 3) = nNum / 3 Then
                        m_clsDraw.LineP2P(0, X, X2, X, ColorTranslator.ToWin32(Color.Yellow), 0)
                    End If
                    X = X + 立杆步距
                    nNum = nNum + 1
                Loop
        End Select
    End Sub
    ''' <summary>
    ''' Each repaint rebuilds the whole sketch from the current control values.
    ''' </summary>
    Private Sub Picture1_Paint(sender As Object, e As PaintEventArgs) Handles Picture1.Paint
        DrawPic(e)
    End Sub
    Private Sub frmXuanTiaoJSJ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        m_glngSign = 41
        Me.Picture1.EditValue = ""
    End Sub

    ''' <summary>
    ''' Index 3 handles the upper ropes and index 4 the lower struts; other indexes do nothing. The
    ''' same text box holds a distance in mode 0 and an angle in mode 1, so switching modes
    ''' overwrites the box with a matching default (5.00 or 30). DrawPic reads it in the same two
    ''' ways.
    ''' </summary>
    Private Sub Combo1Click(ByVal Index As Integer)
        Select Case Index
            Case 3
                If ComboBoxEdit11.SelectedIndex = 0 Then
                    Me.Label19.Text = "上部拉绳点与墙支点的距离(m)"
                    Me.TextEdit10.Text = "5.00"
                Else
                    Me.Label19.Text = "拉绳与水平钢梁的夹角(度)"
                    Me.TextEdit10.Text = "30"
                End If
            Case 4
                If ComboBoxEdit12.SelectedIndex = 0 Then
                    Me.Label20.Text = "下部支点与墙支点的距离(m)"
                    Me.TextEdit11.Text = "5.00"
                Else
                    Me.Label20.Text = "斜撑与水平钢梁的夹角(度)"
                    Me.TextEdit11.Text = "30"
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Steps run in this order: the global sign is copied, UpdateData(1, Me) runs, then
    ''' SaveDataToFile. If the save returns False, Calc ends before the solver runs.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim strPath As String
        Dim PM As String = ""
        Dim strCmd As String
        Dim strTemp As String
        ' At least one of the upper ropes or lower struts must be enabled.
        If Me.CheckEdit1.Checked = False And Me.CheckEdit2.Checked = False Then
            MsgBox("水平钢管下面不能没有支撑!")
            Exit Sub
        End If
        glngSign = m_glngSign
        UpdateData(1, Me)
        If SaveDataToFile() = False Then Exit Sub
        ' Any old result file is deleted first, so a CAL_XXXX.DAT found after the run comes from
        ' this run.
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then Kill(getCFGPath() & "CAL_XXXX.DAT")
        ''建立数据文件
        strCmd = app.path & "\JS.exe 21"
        ' Shell waits for the solver to exit, and the fixed 500 ms sleep follows. If the result
        ' file is not there by then, Calc ends with no report and no message.
        Call Shell(strCmd, vbMinimizedFocus, True)
        System.Threading.Thread.Sleep(500)
        ' Only calType 1 with gblnTable set goes to ShowOut. Every other case writes the report
        ' through WriteBook with 19.
        If Dir(getCFGPath() & "CAL_XXXX.DAT") <> "" Then
            If calType = 1 Then
                If gblnTable Then
                    strTemp = GetProInfo()
                    strPath = "20024"
                    ShowOut(strTemp, strPath, PM)
                Else
                    ''写输出文件
                    gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 19, Me, "")
                End If
            Else
                gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 19, Me, "")
            End If
            ' Both files are deleted only when a result was found; otherwise CAL_TXUANTIAO.DAT is
            ' left in place.
            Kill(getCFGPath() & "CAL_TXUANTIAO.DAT")
            Kill(getCFGPath() & "CAL_XXXX.DAT")
        End If
    End Sub

    Private Sub SimpleButton2_Click(sender As Object, e As EventArgs) Handles SimpleButton2.Click

        ' Makes the same WriteBook call as Calc, but with 808 and without running the solver.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    ''' <summary>
    ''' Each value is written as its own line through formatStr(value, 15, "#", True). The order of
    ''' the PrintLine calls is the file layout, so inserting or dropping one shifts every later
    ''' value. Returns False with a message if there is no CFG path or if any runtime error occurs.
    ''' </summary>
    Private Function SaveDataToFile() As Boolean
        ' The handler at Err1 shows Err.Description, closes the file and returns False.
        On Error GoTo Err1
        Dim i As Integer
        Dim ValueReturn As Boolean
        Dim cfg_path As String = getCFGPath()
        If cfg_path = "" Then
            MsgBox("计算错误，请先安装CFG!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
            SaveDataToFile = False
            Exit Function
        End If
        ValueReturn = True
        i = FreeFile
        ' OpenMode.Output creates the file or empties an existing one.
        FileOpen(i, cfg_path & "CAL_TXUANTIAO.DAT", OpenMode.Output)
        ' FindValue gives the index of the named entry, and getdata gives its value.
        PrintLine(i, formatStr(getdata(FindValue("悬挑式规范选择")), 15, "#", True))         ''钢管悬挑式规范选择 ',4
        PrintLine(i, formatStr(getdata(FindValue("悬挑式结构重要性系数")), 15, "#", True)) ''钢管悬挑式结构重要性系数 , 1.1
        PrintLine(i, formatStr(getdata(FindValue("钢管强度折减系数")), 15, "#", True))

        PrintLine(i, formatStr(getdata(FindValue("拉环个数或螺栓对数")), 15, "#", True))       ''拉环个数或螺栓对数
        ' Literal "1" and "0" lines fill their positions with fixed values, whatever the form
        ' holds.
        PrintLine(i, formatStr("1", 15, "#", True))                                              ''连接螺栓所在排距 =1
        PrintLine(i, formatStr("1", 15, "#", True))                                              ''n1=1
        PrintLine(i, formatStr(getdata(FindValue("悬挑式楼板厚度")), 15, "#", True))             ''钢管悬挑式楼板厚度 
        PrintLine(i, formatStr(getdata(FindValue("悬挑式保护层厚度")), 15, "#", True))        ''钢管悬挑式保护层厚度 ', 25
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式钢管类型")), 15, "#", True))    ''钢管悬挑式钢管类型 ', 1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式立杆的纵距")), 15, "#", True))    ''钢管悬挑式立杆的纵距,1.5
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式立杆的横距")), 15, "#", True))    ''钢管悬挑式立杆的横距,1.4
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式步距")), 15, "#", True))    ''钢管悬挑式步距, 1.8
        PrintLine(i, formatStr(getdata(FindValue("悬挑式单双排脚手架类型")), 15, "#", True))    ''钢管悬挑式单双排脚手架类型  '  ',1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式连墙件布置")), 15, "#", True))    ''钢管悬挑式连墙件布置, vbTrue
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式脚手架搭设高度")), 15, "#", True))    ''钢管悬挑式脚手架搭设高度, 24
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式小横杆上大横杆根数")), 15, "#", True))    ''钢管悬挑式小横杆上大横杆根数, 3
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式是否计算风载")), 15, "#", True))    '钢管悬挑式是否计算风载
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式基本风压")), 15, "#", True))
        PrintLine(i, formatStr("1", 15, "#", True))
        PrintLine(i, formatStr("1", 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式风荷载高度变化系数")), 15, "#", True))    ''钢管悬挑式风荷载高度变化系数 ',1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式风荷载体型系数")), 15, "#", True))    ''钢管悬挑式风荷载体型系数, 1.3
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式脚手板类型")), 15, "#", True))    ''钢管悬挑式脚手板类型,1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式脚手板自重标准值")), 15, "#", True))    '' 钢管悬挑式脚手板自重标准值',0.35
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式栏杆档板类型")), 15, "#", True))    '  钢管悬挑式栏杆档板类型',1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式栏杆脚手板标准值")), 15, "#", True))    ''钢管悬挑式栏杆脚手板标准值, 0.14
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式安全网自重标准值")), 15, "#", True))    ''钢管悬挑式安全网自重标准值 , 0.01
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式脚手板的铺设层数")), 15, "#", True))    ''钢管悬挑式脚手板的铺设层数, 2
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式均布荷载标准值")), 15, "#", True))    ''钢管悬挑式均布荷载标准值, 3
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式同时施工层数")), 15, "#", True))    ''钢管悬挑式同时施工层数 , 2
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式横向水平杆外伸长度")), 15, "#", True))    '' 钢管悬挑式横向水平杆外伸长度, 0.15
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式横杆布置")), 15, "#", True))              ''横杆是否挂安全网 
        PrintLine(i, formatStr("0", 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式水平支撑梁锚固长度")), 15, "#", True))    '  钢管悬挑式水平支撑梁锚固长度, 2
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式水平支撑梁悬挑长度")), 15, "#", True))  '  钢管悬挑式水平支撑梁悬挑长度, 1.5
        PrintLine(i, formatStr("1", 15, "#", True))                      '  ',1
        PrintLine(i, formatStr("1", 15, "#", True))                      ''水平支撑梁类型 ',1
        PrintLine(i, formatStr("1", 15, "#", True))       ''楼板类型 ',1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式第一道支撑与墙的距离")), 15, "#", True))    ''第一道支撑与墙的距离,1.5
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式上部是否布置拉绳")), 15, "#", True))    ''上部是否布置拉绳 ',1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式下部是否布置支杆")), 15, "#", True))   '' 钢管悬挑式下部是否布置支杆', 1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式支撑间距")), 15, "#", True))    ''支撑间距',1.2
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式支撑数量")), 15, "#", True))    '' 钢管悬挑式支撑数量,10
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式上部拉绳点与墙支点的距离")), 15, "#", True))   '' 钢管悬挑式上部拉绳点与墙支点的距离, 5
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式下部支点与墙支点的距离")), 15, "#", True))      ''下部支点与墙支点的距离 ',5
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式上部拉绳共点")), 15, "#", True))       ''上部拉绳共点(1) 平行(2) & ',1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式下部是否共点")), 15, "#", True))         ''下部共点(1) 平行(2) & ',1
        PrintLine(i, formatStr(getdata(FindValue("钢管悬挑式连墙件类型")), 15, "#", True))         ''  '水平钢管与建筑物的连接类型
        PrintLine(i, formatStr("1", 15, "#", True))
        PrintLine(i, formatStr(getdata(FindValue("悬挑式连接螺栓直径")), 15, "#", True))    '  '' 连接螺栓直径 x(5)  
        PrintLine(i, formatStr(getdata(FindValue("悬挑式楼板混凝土号")), 15, "#", True))   ''  楼板混凝土号 x(6)   ',1
        PrintLine(i, formatStr("1", 15, "#", True))
        PrintLine(i, formatStr("1", 15, "#", True))
        PrintLine(i, formatStr("1", 15, "#", True))
        ' A FindValue result of -1 means the name is absent; a fixed default, here 500, is written
        ' instead.
        If FindValue("悬挑式截面类型") = -1 Then
            PrintLine(i, formatStr("500", 15, "#", True))
        Else
            ' Type 0 writes 角钢型号 as it is. Type 1 writes 槽钢型号 + 600 (16 becomes 616). Type 2
            ' writes 500 and type 3 writes 550. Type 4 writes 支杆工字钢型号 + 800. Any other value
            ' writes no line.
            Select Case Val(getdata(FindValue("悬挑式截面类型")))
                Case 0
                    PrintLine(i, formatStr(getdata(FindValue("悬挑式角钢型号")), 15, "#", True))
                Case 2
                    PrintLine(i, formatStr("500", 15, "#", True))
                Case 1
                    PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式槽钢型号"))) + 600, 15, "#", True))
                Case 3
                    PrintLine(i, formatStr("550", 15, "#", True))
                Case 4

                    PrintLine(i, formatStr(Val(getdata(FindValue("悬挑式支杆工字钢型号"))) + 800, 15, "#", True))
            End Select
        End If
        ' Two lines are written, with 48.0 and 3.5 as defaults. Only 钢管长 is checked; 钢管宽 is read
        ' without a check.
        If FindValue("悬挑式钢管长") = -1 Then
            PrintLine(i, formatStr("48.0", 15, "#", True))
            PrintLine(i, formatStr("3.5", 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢管长")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢管宽")), 15, "#", True))
        End If

        If FindValue("悬挑式圆钢直径") = -1 Then
            PrintLine(i, formatStr(("20.0"), 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式圆钢直径")), 15, "#", True))
        End If
        ' Same scheme as the main section, except that 3 writes 501, 4 writes 550 and there is no
        ' +800 case. The default when the name is absent is 501.
        If FindValue("悬挑式拉杆截面类型") = -1 Then
            PrintLine(i, formatStr("501", 15, "#", True))
        Else
            Select Case Val(getdata(FindValue("悬挑式拉杆截面类型")))
                Case 0
                    PrintLine(i, formatStr(getdata(FindValue("悬挑式拉杆角钢型号")), 15, "#", True))
                Case 2
                    PrintLine(i, formatStr("500", 15, "#", True))
                Case 1
                    PrintLine(i, formatStr((Val(getdata(FindValue("悬挑式拉杆槽钢型号"))) + 600), 15, "#", True))
                Case 3
                    PrintLine(i, formatStr("501", 15, "#", True))
                Case 4
                    PrintLine(i, formatStr("550", 15, "#", True))
            End Select
        End If
        If FindValue("悬挑式拉杆钢管长") = -1 Then
            PrintLine(i, formatStr("48.0", 15, "#", True))
            PrintLine(i, formatStr("3.5", 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式拉杆钢管长")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("悬挑式拉杆钢管宽")), 15, "#", True))
        End If
        If FindValue("悬挑式拉杆圆钢直径") = -1 Then
            PrintLine(i, formatStr("20.0", 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式拉杆圆钢直径")), 15, "#", True))
        End If
        PrintLine(i, formatStr("1", 15, "#", True))
        PrintLine(i, formatStr("1", 15, "#", True))        ''焊缝类型 ',1
        PrintLine(i, formatStr("1", 15, "#", True))    ''f0&
        PrintLine(i, formatStr("1", 15, "#", True))         ''计算上部拉绳时，(1) 不计算下部支杆时(2)& ',1
        PrintLine(i, formatStr("1", 15, "#", True))        ''角钢肢尖槽钢翼缘宽 h0 (1)  计算时用到     &
        PrintLine(i, formatStr("1", 15, "#", True))            ''绳类型 '0 麻绳 1 钢丝绳 & ',0
        PrintLine(i, formatStr("1", 15, "#", True))          ''石灰点或钢丝绳离口部尖锐边缘的距离a (300)&
        PrintLine(i, formatStr("1", 15, "#", True))       ''钢丝绳间距  ((Max - Min)/(上部绳作用点 + 1.0))    &
        PrintLine(i, formatStr("1", 15, "#", True))           '当 h0 -d / 2 <= 0.0) & ',0.0
        PrintLine(i, formatStr("1", 15, "#", True))           ''  护杆和安全杆类型 '1  f f (1)  2 2 (2)  & ',1

        ' Two lines are written, defaulting to 0 and 0. Only the model name is checked for
        ' presence.
        If FindValue("悬挑式钢丝绳规格型号") = -1 Then
            PrintLine(i, formatStr("0", 15, "#", True))
            PrintLine(i, formatStr("0", 15, "#", True))          '' 0 6 x37 1 8 2 6 x37 2 1 8 &
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢丝绳规格型号")), 15, "#", True))
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢丝绳公称抗拉强度")), 15, "#", True))
        End If
        If FindValue("悬挑式钢丝绳系数") = -1 Then
            PrintLine(i, formatStr("8.0", 15, "#", True))
        Else
            PrintLine(i, formatStr(getdata(FindValue("悬挑式钢丝绳系数")), 15, "#", True))      ''钢丝绳系数, 8
        End If

        FileClose(i)
        SaveDataToFile = ValueReturn
        Exit Function
Err1:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "错误")
        ValueReturn = False
        FileClose(i)
        SaveDataToFile = ValueReturn
        Exit Function
    End Function

    ''' <summary>
    ''' setControl runs before the repaint so the enabled states and the sketch both follow the
    ''' check box.
    ''' </summary>
    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged
        Call setControl()
        Picture1.Refresh()
    End Sub

    Private Sub CheckEdit2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit2.CheckedChanged
        Call setControl()
        Picture1.Refresh()
    End Sub


    ''' <summary>
    ''' This handler and the ones below only repaint, because DrawPic reads these controls directly.
    ''' </summary>
    Private Sub SpinEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles SpinEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit9_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit9.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit11_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit11.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit10_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit10.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit8_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit8.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit1_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit1.EditValueChanged
        Picture1.Refresh()
    End Sub

    Private Sub TextEdit2_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit2.EditValueChanged
        Picture1.Refresh()
    End Sub

    ''' <summary>
    ''' Repaints once JsJ_DS1 has loaded, since DrawPic reads that panel's fields.
    ''' </summary>
    Private Sub JsJ_DS1_Load(sender As Object, e As EventArgs) Handles JsJ_DS1.Load
        Picture1.Refresh()
    End Sub

    ''' <summary>
    ''' Combo1Click runs first, so the label and default value are switched before the sketch is
    ''' redrawn.
    ''' </summary>
    Private Sub ComboBoxEdit11_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit11.SelectedIndexChanged
        Call Combo1Click(3)
        Picture1.Refresh()
    End Sub

    Private Sub ComboBoxEdit12_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit12.SelectedIndexChanged
        Call Combo1Click(4)
        Picture1.Refresh()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ShowWord("2002")
    End Sub

    ''' <summary>
    ''' An empty gstrReturnVal leaves the popup open and its text unchanged.
    ''' </summary>
    Public Overrides Sub FinishSelDraw()
        If gstrReturnVal <> "" Then
            PopupContainerEdit1.Text = gstrReturnVal
            PopupContainerEdit1.ClosePopup()
        End If
    End Sub

    Public Overrides Sub FinishSelJM()
        If gstrReturnVal <> "" Then
            PopupContainerEdit2.Text = gstrReturnVal
            PopupContainerEdit2.ClosePopup()
        End If
    End Sub

    ''' <summary>
    ''' The 步距 and 道数 controls are enabled first and turned off only when neither support is
    ''' checked. Each support group follows its own check box.
    ''' </summary>
    Private Sub setControl()
        Label21.Enabled = True
        TextEdit9.Enabled = True
        Label22.Enabled = True
        SpinEdit1.Enabled = True

        If CheckEdit1.Checked = False Then
            Label19.Enabled = False
            TextEdit10.Enabled = False

            PopupContainerEdit1.Enabled = False
            ComboBoxEdit11.Enabled = False

        Else
            Label19.Enabled = True
            TextEdit10.Enabled = True
            PopupContainerEdit1.Enabled = True
            ComboBoxEdit11.Enabled = True
        End If
        If CheckEdit2.Checked = False Then

            Label20.Enabled = False
            TextEdit11.Enabled = False

            PopupContainerEdit2.Enabled = False
            ComboBoxEdit12.Enabled = False
        Else

            Label20.Enabled = True
            TextEdit11.Enabled = True
            PopupContainerEdit2.Enabled = True
            ComboBoxEdit12.Enabled = True
        End If

        If CheckEdit1.Checked = False And CheckEdit2.Checked = False Then
            Label21.Enabled = False
            TextEdit9.Enabled = False
            Label22.Enabled = False
            SpinEdit1.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Refills HeZhai_JSJ1.ComboBoxEdit3: indexes 0 and 2 get one list and index 3 another, while
    ''' any other index gets a third. glngJSJSign becomes 3 only for index 3 and 0 otherwise, and
    ''' each branch selects the first item.
    ''' </summary>
    Private Sub ComboBoxEdit1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit1.SelectedIndexChanged
        Dim com As DevExpress.XtraEditors.Controls.ComboBoxItemCollection = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        com.Clear()
        If ComboBoxEdit1.SelectedIndex = 0 Or ComboBoxEdit1.SelectedIndex = 2 Then
            com.Add("砌筑工程作业脚手架")
            com.Add("其他主体结构工程作业脚手架")
            com.Add("装饰装修作业脚手架")
            com.Add("防护作业脚手架")
            com.Add("其他作业脚手架")
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            [glngJSJSign] = 0
        ElseIf ComboBoxEdit1.SelectedIndex = 3 Then
            com.Add("混凝土、砌筑工程作业")
            com.Add("装饰装修工程作业")
            com.Add("普通钢结构脚手架作业")
            com.Add("轻型钢结构及空间网格结构脚手架作业")
            com.Add("防护作业")
            [glngJSJSign] = 3
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
        Else
            com.Add("装修脚手架")
            com.Add("混凝土、砌筑结构脚手架")
            com.Add("轻型钢结构及空间网格结构脚手架")
            com.Add("普通钢结构脚手架")
            com.Add("其他用途脚手架")
            HeZhai_JSJ1.ComboBoxEdit3.SelectedIndex = 0
            [glngJSJSign] = 0
        End If
        ' This only releases the local reference; the added items stay in the combo box.
        com = Nothing
    End Sub
    ''' <summary>
    ''' Loads the same list as indexes 0 and 2 above and sets glngJSJSign to 0, but leaves
    ''' SelectedIndex as it was.
    ''' </summary>
    Private Sub SetCombo()

        Dim com As DevExpress.XtraEditors.Controls.ComboBoxItemCollection = HeZhai_JSJ1.ComboBoxEdit3.Properties.Items
        com.Clear()

        com.Add("砌筑工程作业脚手架")
        com.Add("其他主体结构工程作业脚手架")
        com.Add("装饰装修作业脚手架")
        com.Add("防护作业脚手架")
        com.Add("其他作业脚手架")
        [glngJSJSign] = 0


        com = Nothing

    End Sub

    Private Sub BtnStructCoff_Click(sender As Object, e As EventArgs) Handles BtnStructCoff.Click
        Call frmStructSafeCoff.ShowMe(0)

    End Sub

    ''' <summary>
    ''' Index 0 enables TextEdit7 and its labels and disables TextEdit44; any other index does the
    ''' reverse, so exactly one of the two inputs can be edited.
    ''' </summary>
    Private Sub ComboBoxEdit9_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit9.SelectedIndexChanged
        If ComboBoxEdit9.SelectedIndex = 0 Then
            Label15.Enabled = True
            Label55.Enabled = True
            TextEdit7.Enabled = True
            TextEdit44.Enabled = False
        Else
            Label15.Enabled = False
            Label55.Enabled = False
            TextEdit7.Enabled = False
            TextEdit44.Enabled = True
        End If
    End Sub
End Class
