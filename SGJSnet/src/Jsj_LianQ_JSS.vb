''' <summary>
''' Writes the wall-tie section of the calculation report: the code list, the input parameters with
''' a sketch, then the wind and axial force and each check. Every failed check clears the shared
''' flag gblnOpt.
''' </summary>
Public Class Jsj_LianQ_JSS
    Inherits ClsBK
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Holds the base folder for sketch images. WriteJiSuanShu and LqjWriteBookFunction each assign
    ''' it before writing, and the image insert in both report paths reads it. It therefore keeps
    ''' whichever path the most recent call supplied.
    ''' </summary>
    Dim strBmpPath As String
    ''' <summary>
    ''' Entry point for the full report. strPath is the base folder for the sketch images and is
    ''' joined directly to "bmp\", so it must end with a path separator.
    ''' </summary>
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' This is stored before WriteBook runs because WriteBasicValue, which WriteBook reaches,
        ' builds the sketch path from this field and not from a parameter.
        strBmpPath = strPath
        ' The title and version line come first. JSS_Title ends with SetDefault, so the first
        ' section heading starts from the default style.
        JSS_Title()
        ' WriteBook can only clear gblnOpt and never sets it to True. The conclusion below appears
        ' only if gblnOpt was already True before this call and no check failed. For example, one
        ' failed fastener check leaves it False, and no conclusion line is written.
        WriteBook()
        '计算满足要求时，写结论
        If gblnOpt = True Then
            ' Nothing is added here on failure, because each failed check has already written its
            ' own message in section three.
            WriteW("连墙件计算满足要求！", True, True, True)
        End If

        ' After this the instance cannot write another report. WriteBasicValue and
        ' LqjWriteBookFunction both call PowerBmp.Pow_InsertBmpFile.
        PowerBmp = Nothing
    End Sub
    ''' <summary>
    ''' 写标题
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub JSS_Title()
        ' None of the calls in this block begin with a dot, so they do not use the With target.
        ' The title goes through the same writer calls as the rest of the report.
        With frmTestMyControl.MyRechTxt1
            WriteT1("连墙件计算书", False)
            ' The green style covers only the version line. SetDefault right after it returns to
            ' the default style before the first heading.
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Writes the three numbered sections in a fixed order: the code list, then the parameters with
    ''' the sketch, then the checks. Each heading is written between SetHead_2 and SetDefault, so
    ''' the body text after it uses the default style. The first two sections are written on every
    ''' run. The third can end at the trial notice.
    ''' </summary>
    Sub WriteBook()

        SetHead_2(False)
        WriteZWL_U_D("一、依据规范", True, False)
        SetDefault(False)
        ' The list of codes is fixed and does not depend on any stored input.
        WriteStandardList()

        SetHead_2(False)
        WriteZWL_U_D("二、计算参数", True, False)
        SetDefault(False)
        ' This section only displays the stored inputs and inserts the sketch. The only values it
        ' converts to numbers are the connection mode, the material type and the wind flag, which
        ' choose the branches. Nothing is checked here.
        WriteBasicValue()

        SetHead_2(False)
        WriteZWL_U_D("三、连墙件承载力验算", True, False)
        SetDefault(False)
        ' When yFuncTestAccount returns True, the whole force calculation is skipped. gblnOpt then
        ' keeps the value it had on entry, so the conclusion above can still be written.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
            ' 试用版提示
            Exit Sub
        End If
        ' Reached only when the account check returns False. All force values are computed inside
        ' this call, and every change to gblnOpt during a report happens here.
        WriteForceCalculation()
    End Sub
    ''' <summary>
    ''' 写计算参数
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub WriteBasicValue()
        ' In this method the variable holds the custom wind flag, read with Int. A stored 1.9
        ' truncates to 1 and still selects the custom branch.
        Dim intPowerBmp As Integer
        ' This is the starting sketch size. Only connection mode 5 changes it before the image is
        ' inserted.
        Dim ImgWidth As Double = 80
        Dim ImgHeight As Double = 80
        ' Every Case of the connection Select below assigns this name, Case Else included, so it
        ' is always set before the image path is built.
        Dim strPicName As String = ""
        ' Stored values are joined into the sentence without any Format call. Section three
        ' formats every computed value to a fixed number of decimals, so the same input can look
        ' different in the two sections.
        WriteZWL_U_D("脚手架架体类型选择为" & getdata(FindValue("连墙件架体类型数值", "")) & "，", True, False)
        WriteZWL_U_D("架体高度" & getdata(FindValue("连墙件架体高度", "")) & "m，", True, False)
        ' A WriteZW_U_D call with False is followed by a closing WriteZWL_U_D call with True.
        ' Longitudinal spacing, transverse spacing and step are grouped this way, and area and
        ' radius of gyration are grouped the same way below.
        WriteZW_U_D("架体纵向间距" & getdata(FindValue("连墙件架体纵距", "")) & "m，", False, False)
        WriteZW_U_D("横向间距" & getdata(FindValue("连墙件架体横距", "")) & "m，", False, False)
        WriteZWL_U_D("步距" & getdata(FindValue("连墙件架体步距", "")) & "m。", True, False)
        ' Diameter and wall thickness come from two keys and are joined with × into one size.
        ' Stored values of 48 and 3.5 print as φ48×3.5mm.
        WriteZWL_U_D("架体钢管选择" & "φ" & getdata(FindValue("连墙件架体钢管直径数值", "")) & "×" & getdata(FindValue("连墙件架体钢管壁厚数值", "")) & "mm。", True, False)
        WriteZW_U_D("连墙件水平间距" & getdata(FindValue("连墙件水平间距", "")) & "m，", False, False)
        WriteZWL_U_D("竖向间距" & getdata(FindValue("连墙件竖向间距", "")) & "m，", True, False)
        WriteZWL_U_D("连墙件计算长度" & getdata(FindValue("连墙件计算长度", "")) & "m，", True, False)
        WriteZWL_U_D("连墙件约束脚手架平面外变形轴向力" & getdata(FindValue("连墙件约束脚手架平面外变形轴向力", "")) & "kN，", True, False)
        WriteZW_U_D("连墙件与架体扣件连接类型选择" & getdata(FindValue("连墙件与架体扣件连接类型数值", "")) & "，", False, False)
        WriteZWL_U_D("扣件抗滑移折减系数" & getdata(FindValue("连墙件扣件抗滑移折减系数", "")) & "。", True, False)
        ' Prints the display text of the connection mode. The numeric mode read next decides which
        ' extra parameters and which sketch follow.
        WriteZWL_U_D("连墙件与结构连接方式采用" & getdata(FindValue("连墙件连接方式数值", "")) & "，", True, False)
        ' Int truncates before CInt, so a stored "2.7" selects case 2. CInt alone would round to
        ' 3. Text that is not numeric throws instead of falling into Case Else.
        Select Case CInt(Int(getdata(FindValue("连墙件连接方式", ""))))
            Case 0
                ' Mode 0 shows only the fastener type on the structure side. The slip checks in
                ' section three read a separate numeric key for that type.
                WriteZWL_U_D("与结构连接采用" & getdata(FindValue("连墙件与结构扣件连接类型数值", "")) & "。", True, False)
                strPicName = "Lian_KouJ.jpg"
            Case 1
                ' Mode 1 lists the weld strength and embedded plate values. The weld and anchor
                ' bar checks in section three read the same keys as numbers.
                WriteZWL_U_D("对接焊缝抗拉抗压强度" & getdata(FindValue("连墙件对接焊缝抗拉抗压强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("预埋件锚板厚度" & getdata(FindValue("连墙件预埋件锚板厚度", "")) & "mm，", True, False)
                WriteZWL_U_D("预埋件锚筋直径" & getdata(FindValue("连墙件预埋件锚筋直径", "")) & "mm，", True, False)
                WriteZWL_U_D("锚筋个数" & getdata(FindValue("连墙件预埋件锚筋个数", "")) & "，", True, False)
                WriteZWL_U_D("锚筋材料类型选用" & getdata(FindValue("连墙件预埋件锚筋材料类型数值", "")) & "，", True, False)
                strPicName = "Lian_HanF.jpg"
            Case 2
                ' Mode 2 lists bolt diameter, count and tensile strength, which are the three
                ' inputs of the bolt stress check.
                WriteZWL_U_D("螺栓直径为" & getdata(FindValue("连墙件螺栓直径", "")) & "mm，", True, False)
                WriteZWL_U_D("螺栓数量" & getdata(FindValue("连墙件螺栓数量", "")) & "，", True, False)
                WriteZWL_U_D("螺栓抗拉强度设计值f&t&=" & getdata(FindValue("连墙件螺栓抗拉强度设计值", "")) & "N/mm#2#，", True, False)
                strPicName = "Lian_LuoS.jpg"
            Case 3
                ' Mode 3 adds bond strength and concrete grade to the bolt values and uses the
                ' same sketch file as mode 2.
                WriteZWL_U_D("螺栓直径" & getdata(FindValue("连墙件螺栓直径", "")) & "mm，", True, False)
                WriteZWL_U_D("螺栓数量" & getdata(FindValue("连墙件螺栓数量", "")) & "，", True, False)
                WriteZWL_U_D("螺栓抗拉强度设计值f&t&=" & getdata(FindValue("连墙件螺栓抗拉强度设计值", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("混凝土与螺栓容许粘结强度τ=" & getdata(FindValue("连墙件混凝土与螺栓容许粘结强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("混凝土强度等级" & getdata(FindValue("连墙件混凝土强度等级数值", "")) & "，", True, False)
                strPicName = "Lian_LuoS.jpg"
            Case 4
                ' Mode 4 lists the bar strength and diameter that the required-diameter check in
                ' section three compares.
                WriteZWL_U_D("拉结柔性钢筋抗拉强度为" & getdata(FindValue("拉结柔性钢筋抗拉强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("柔性钢筋直径为" & getdata(FindValue("柔性钢筋直径", "")) & "mm，", True, False)
                strPicName = "Lian_LaJie.jpg"
            Case 5
                ' Mode 5 lists the connector bar and embedded bar values. The anchorage depth
                ' shown here is the actual depth that section three compares with the required
                ' depth.
                WriteZWL_U_D("既拉又撑连墙件形式为" & getdata(FindValue("连墙件既拉又撑类型数值", "")) & "，", True, False)
                WriteZWL_U_D("导接件钢筋直径为" & getdata(FindValue("导接件钢筋直径", "")) & "mm，钢筋抗拉强度为" & getdata(FindValue("导接件钢筋抗拉强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("预埋钢筋直径为" & getdata(FindValue("V字型预埋螺纹钢筋直径", "")) & "mm，", True, False)
                WriteZWL_U_D("混凝土与钢筋容许粘结强度为" & getdata(FindValue("混凝土与螺纹钢筋容许粘结强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("钢筋锚固深度为" & getdata(FindValue("螺纹钢筋锚固深度", "")) & "mm，", True, False)
                ' Only this mode takes the sketch file name from stored data instead of a fixed
                ' name. The image is also scaled by 0.6, from 80×80 to 48×48.
                strPicName = getdata(FindValue("连墙件计算书配图", ""))
                ImgWidth *= 0.6
                ImgHeight *= 0.6
            ' Any unknown connection mode is described and drawn as a fastener connection here.
            ' WriteForceCalculation instead prints an error message for the same value.
            Case Else
                WriteZWL_U_D("与结构连接采用" & getdata(FindValue("连墙件与结构扣件连接类型数值", "")) & "。", True, False)
                strPicName = "Lian_KouJ.jpg"
        End Select
        ' Types 0 to 3 and the default case all print area, radius of gyration and design
        ' strength. Type 4, the tool-type tie, prints only its rated capacity.
        Select Case CInt(Int(getdata(FindValue("连墙件材料类型", ""))))
            ' The material type only changes which lines are printed here. In
            ' WriteForceCalculation only type 4 changes which checks run, and every other value
            ' gets both the strength and the stability checks.
            Case 0
                ' Type 0 names the pipe size from two keys, while types 1 to 3 print a chosen
                ' section name. After that first line, all four blocks print the same three
                ' values.
                WriteZWL_U_D("连墙件材料：钢管" & "Φ" & getdata(FindValue("连墙件钢管直径数值", "")) & "×" & getdata(FindValue("连墙件钢管壁厚数值", "")) & "mm", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 1
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 2
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 3
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 4
                WriteZW_U_D("连墙件材料选择工具式连墙件，", False, False)
                WriteZWL_U_D("单个连墙件最大承载力为" & getdata(FindValue("连墙件单个连墙件最大承载力", "")) & "kN。", True, False)
            Case Else
                ' An unknown type is labelled as custom but prints the same area, radius and
                ' strength lines. Section three treats it like types 0 to 3.
                WriteZWL_U_D("连墙件材料选择自定义类型，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
        End Select
        '风荷载自定义，写入
        intPowerBmp = Int(getdata(FindValue("连墙件自定义风荷载标准值", "")))
        ' Only a flag of exactly 1 selects the custom branch. A flag of 0, 2 or any other value
        ' prints the basic pressure and both coefficients.
        If intPowerBmp = 1 Then
            WriteZWL_U_D("风荷载标准值采用自定义类型，", True, False)
            WriteZWL_U_D("风荷载标准值 w&k&=" & getdata(FindValue("连墙件风荷载标准值", "")) & "kN/m#2#", True, False)
        Else
            WriteZWL_U_D("基本风压 w&0&=" & getdata(FindValue("连墙件基本风压", "")) & "kN/m#2#", True, False)
            WriteZWL_U_D("风荷载体型系数 u&s&=" & getdata(FindValue("连墙件风荷载体型系数", "")), True, False)
            WriteZWL_U_D("风荷载高度变化系数 u&z&=" & getdata(FindValue("连墙件风荷载高度变化系数", "")), True, False)
            ' The product formula is printed as text next to the stored standard value.
            ' WriteForceCalculation also takes Wk from this same key.
            WriteZWL_U_D("风荷载标准值 w&k&=w&0&×u&s&×u&z&=" & getdata(FindValue("连墙件风荷载标准值", "")) & "kN/m#2#", True, False)
        End If
        ' γ0 is printed as stored and this report applies no lower bound. LqjWriteBookFunction, by
        ' contrast, replaces values below 0.9 with 1.
        WriteZWL_U_D("结构重要性系数 γ&0&=" & getdata(FindValue("连墙件结构重要性系数", "")), True, False)
        WriteSpace(6, False)
        ' The path is built by plain concatenation, so strBmpPath must already end with a
        ' separator.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "bmp\" & strPicName, ImgWidth, ImgHeight, True, False)
        ' The caption is indented by spaces inside the string. SetDefault afterwards returns to
        ' the default style for the next heading.
        WriteZWL_U_D("         图  连墙件示意图", True, False)
        SetDefault(False)
    End Sub

    Private Sub WriteBasicValueCell()
    End Sub
    ''' <summary>
    ''' Writes one line per code, with each text produced by yGuifan from a code key. The order of
    ''' the calls is the order in the report.
    ''' </summary>
    Private Sub WriteStandardList()
        With frmTestMyControl.MyRechTxt1
            WriteZWL_U_D(yGuifan("JGJ130", False), True, False)
            WriteZWL_U_D(yGuifan("JGJ166", False), True, False)
            WriteZWL_U_D(yGuifan("JGJ231", False), True, False)
            WriteZWL_U_D(yGuifan("JGJ128", False), True, False)
            WriteZWL_U_D(yGuifan("GB50009", False), True, False)
            WriteZWL_U_D(yGuifan("GB50017", False), True, False)
            WriteZWL_U_D(yGuifan("GB51210", False), True, False)
            WriteZWL_U_D(yGuifan("GB50068", False), True, False)
        End With
    End Sub
    ''' <summary>
    ''' Reads the inputs for every connection mode up front and computes the axial force once. It
    ''' then writes the checks in a fixed order: rated capacity or member strength, the mode 5
    ''' connector bar, member stability, frame-side fastener slip, and the structure-side check for
    ''' the chosen mode. Each failure writes its message and clears gblnOpt, and a pass never sets
    ''' the flag back.
    ''' </summary>
    Private Sub WriteForceCalculation()
        Dim Af As Double            '连墙件截面积
        Dim alphaB As Double        'αb 锚板的弯曲变形折减系数
        Dim Asc As Double           '锚筋的总截面面积
        Dim As1 As Double           '锚筋需要的面积
        Dim Aw As Double            '迎风面积
        Dim LuoAs As Double         '螺栓总面积
        Dim LuoD As Double          '螺栓直径
        Dim LuoTd As Double         '螺栓需要的锚固深度
        Dim LuoSigma As Double      '螺栓应力
        Dim KjZjXs As Double        '扣件抗滑移折减系数
        Dim Dja As Double           '导接件钢筋面积
        Dim DjD As Double           '导接件钢筋直径
        Dim SigmaDj As Double       '导接件钢筋应力
        Dim DjFt As Double          '导接件钢筋抗拉强度
        Dim LqjSpJj As Double       '连墙件水平间距
        Dim LqjSxJj As Double       '连墙件竖向间距
        Dim φ As Double             '轴心受压杆件稳定系数
        Dim NlMax As Double         '单个连墙件最大承载力
        Dim JtGgD As Double         '架体钢管直径
        Dim JtGgT As Double         '架体钢管壁厚
        Dim Gamma0 As Double        '结构重要性系数
        Dim JtBj As Double          '架体步距
        Dim JtHeight As Double      '架体高度
        Dim i As Double             '截面的回转半径
        Dim JtZj As Double          '架体纵距
        Dim L As Double             '长细比
        Dim JtHj As Double          '架体横距
        Dim L0 As Double            '计算长度
        Dim MjD As Double           '锚筋直径
        Dim MbT As Double           '锚板厚度
        Dim N0 As Double            '连墙件约束脚手架平面外变形所产生的轴向力
        Dim N As Double             '连墙件轴向力设计值
        Dim Nw As Double            '风荷载作用下连墙件的轴力
        Dim RxD As Double           '柔性钢筋直径
        Dim SlNeedD As Double       '柔性钢筋需要的直径
        Dim ftd As Double           '0.85f
        Dim sigma As Double         '强度验算应力
        Dim sigmaPhi As Double      '稳定验算应力
        Dim LuoFt As Double         '螺栓抗拉强度设计值
        Dim LuoTao As Double        '混凝土与螺栓容许粘结强度
        Dim RxFy As Double          '柔性钢筋抗拉强度
        Dim HfFt As Double          '对接焊缝强度
        Dim Fd As Double            '连墙件抗压强度设计值
        Dim sigmaHF As Double       '对接焊缝应力
        Dim Us As Double            '风荷载体型系数
        Dim Uz As Double            '风荷载高度变化系数
        Dim YmH As Double           '螺纹钢筋锚固深度
        Dim YmA As Double           '预埋钢筋面积
        Dim YmD As Double           '预埋螺纹钢筋直径
        Dim YmTd As Double          '预埋钢筋需要的锚固深度
        Dim YmSigma As Double       '预埋钢筋应力
        Dim YmTao As Double         '混凝土与螺纹钢筋容许粘结强度
        Dim W0 As Double            '基本风压
        Dim WkInput As Double       '风荷载标准值输入
        Dim Wk As Double            '风荷载标准值
        Dim intLuoSl As Integer     '螺栓数量
        Dim intJlyc As Integer      '既拉又撑类型
        Dim intMjGs As Integer      '锚筋个数
        Dim intClLx As Integer      '连墙件材料类型
        Dim intZdyWk As Integer     '是否自定义风荷载标准值
        Dim intLjFs As Integer      '连墙件连接方式
        Dim intJtKjLx As Integer    '与架体扣件连接类型
        Dim intJgKjLx As Integer    '与结构扣件连接类型
        Dim strHntDj As String      '混凝土强度等级

        ' Val returns 0 for empty or non-numeric text and reads only the leading number ("12abc"
        ' gives 12). A missing value therefore becomes 0 silently instead of raising an error.
        JtHeight = Val(getdata(FindValue("连墙件架体高度", "")))
        JtZj = Val(getdata(FindValue("连墙件架体纵距", "")))
        JtHj = Val(getdata(FindValue("连墙件架体横距", "")))
        JtBj = Val(getdata(FindValue("连墙件架体步距", "")))
        JtGgD = Val(getdata(FindValue("连墙件架体钢管直径数值", "")))
        JtGgT = Val(getdata(FindValue("连墙件架体钢管壁厚数值", "")))
        LqjSpJj = Val(getdata(FindValue("连墙件水平间距", "")))
        LqjSxJj = Val(getdata(FindValue("连墙件竖向间距", "")))
        L0 = Val(getdata(FindValue("连墙件计算长度", "")))
        N0 = Val(getdata(FindValue("连墙件约束脚手架平面外变形轴向力", "")))
        ' Unlike Val, CInt throws InvalidCastException on empty or non-numeric text. It rounds
        ' half to even (2.5 gives 2), unlike the Int-then-CInt used in WriteBasicValue.
        intJtKjLx = CInt(getdata(FindValue("连墙件与架体扣件连接类型", "")))
        KjZjXs = Val(getdata(FindValue("连墙件扣件抗滑移折减系数", "")))
        ' The inputs of every mode are read whatever mode is chosen. An empty or non-numeric value
        ' under any CInt key, such as the bolt count for a weld connection, stops the whole
        ' section with an exception before any of its text is written. A stored 2.7 is described
        ' as mode 2 in section two but read as 3 here.
        intLjFs = CInt(getdata(FindValue("连墙件连接方式", "")))
        intJgKjLx = CInt(getdata(FindValue("连墙件与结构扣件连接类型", "")))
        HfFt = Val(getdata(FindValue("连墙件对接焊缝抗拉抗压强度", "")))
        MbT = Val(getdata(FindValue("连墙件预埋件锚板厚度", "")))
        MjD = Val(getdata(FindValue("连墙件预埋件锚筋直径", "")))
        intMjGs = CInt(getdata(FindValue("连墙件预埋件锚筋个数", "")))
        Dim strMjCl As String = getdata(FindValue("连墙件预埋件锚筋材料类型", ""))
        LuoD = Val(getdata(FindValue("连墙件螺栓直径", "")))
        intLuoSl = CInt(getdata(FindValue("连墙件螺栓数量", "")))
        LuoTao = Val(getdata(FindValue("连墙件混凝土与螺栓容许粘结强度", "")))
        LuoFt = Val(getdata(FindValue("连墙件螺栓抗拉强度设计值", "")))
        strHntDj = getdata(FindValue("连墙件混凝土强度等级", ""))
        RxFy = Val(getdata(FindValue("拉结柔性钢筋抗拉强度", "")))
        RxD = Val(getdata(FindValue("柔性钢筋直径", "")))
        intJlyc = CInt(getdata(FindValue("连墙件既拉又撑类型", "")))
        DjD = Val(getdata(FindValue("导接件钢筋直径", "")))
        DjFt = Val(getdata(FindValue("导接件钢筋抗拉强度", "")))
        YmD = Val(getdata(FindValue("V字型预埋螺纹钢筋直径", "")))
        YmTao = Val(getdata(FindValue("混凝土与螺纹钢筋容许粘结强度", "")))
        YmH = Val(getdata(FindValue("螺纹钢筋锚固深度", "")))
        ' This value chooses the check set. Type 4 replaces the strength and stability checks with
        ' the rated capacity check, and any other value runs both.
        intClLx = CInt(getdata(FindValue("连墙件材料类型", "")))
        Af = Val(getdata(FindValue("连墙件截面积", "")))
        i = Val(getdata(FindValue("连墙件回转半径", "")))
        Fd = Val(getdata(FindValue("连墙件抗压强度设计值", "")))
        NlMax = Val(getdata(FindValue("连墙件单个连墙件最大承载力", "")))
        ' CInt rounds here while section two truncates with Int. A stored 0.6 therefore reads as 1
        ' here, but section two reads it as 0 and prints the basic pressure lines.
        intZdyWk = CInt(getdata(FindValue("连墙件自定义风荷载标准值", "")))
        W0 = Val(getdata(FindValue("连墙件基本风压", "")))
        Uz = Val(getdata(FindValue("连墙件风荷载高度变化系数", "")))
        Us = Val(getdata(FindValue("连墙件风荷载体型系数", "")))
        WkInput = Val(getdata(FindValue("连墙件风荷载标准值", "")))
        ' γ0 is used as read. A γ0 of 0, as from a blank value, makes sigma 0, so the strength
        ' check passes. Only LqjWriteBookFunction raises low values to 1.
        Gamma0 = Val(getdata(FindValue("连墙件结构重要性系数", "")))

        ' Both branches assign the stored standard value, so the flag changes only the text
        ' written in section two and not the numbers here.
        If intZdyWk = 1 Then
            Wk = WkInput
        Else
            Wk = WkInput
        End If
        ' Spacings are in m, so Aw is in m². For example, 3.6 × 3.0 = 10.8 m².
        Aw = LqjSpJj * LqjSxJj
        ' With Wk in kN/m², Nw is in kN. For example, 1.5 × 0.5 × 10.8 = 8.1 kN.
        Nw = 1.5 * Wk * Aw
        ' N is in kN and is not yet multiplied by γ0. With N0 = 3, N = 11.1 kN.
        N = Nw + N0
        ' L0 is in m and is converted to mm to match i. For example, 600 / 15.9 = 37.74. An i of 0
        ' gives Infinity, because Double division by zero does not throw.
        L = L0 * 1000 / i
        φ = yTable.Getφ3(L, -1)
        ' ×1000 turns kN into N, and Af is in mm², so sigma is in N/mm². For example, 1.0 × 11.1 ×
        ' 1000 / 424 = 26.18.
        sigma = Gamma0 * N * 1000 / Af
        ' If φ = 0.896, then 26.18 / 0.896 = 29.22 N/mm². A φ of 0 gives Infinity, and the
        ' stability check then fails.
        sigmaPhi = Gamma0 * N * 1000 / Af / φ
        ' Both the strength and stability checks compare against 85 % of the design strength. For
        ' example, 0.85 × 205 = 174.25 N/mm².
        ftd = 0.85 * Fd
        ' Only the values for the chosen connection mode are computed. Mode 0 needs none, because
        ' the fastener check below compares N directly.
        Select Case intLjFs
            Case 0
            Case 1
                ' The weld stress uses the tie member area Af and is not multiplied by γ0, unlike
                ' sigma above.
                sigmaHF = N * 1000 / Af
                ' 3.1415925F is a Single literal, so π carries only single precision. For example,
                ' 4 bars of d = 12 give 4 × π × 144 / 4 = 452.39 mm².
                Asc = intMjGs * 3.1415925F * MjD * MjD / 4
                ' t and d are both in mm. For example, 0.6 + 0.25 × 10 / 12 = 0.808. A d of 0
                ' gives Infinity.
                alphaB = 0.6 + 0.25 * MbT / MjD
                ' fy is fixed at 300 N/mm², matching the text written in the report. For example,
                ' 11100 / (0.8 × 0.808 × 300) = 57.2 mm².
                As1 = N * 1000 / (0.8 * alphaB * 300)
            Case 2
                ' Total tensile area of all bolts. For example, 2 bolts of d = 12 give 226.19 mm²,
                ' so LuoSigma = 11100 / 226.19 = 49.07 N/mm².
                LuoAs = intLuoSl * 3.1415925F * LuoD * LuoD / 4
                LuoSigma = N * 1000 / LuoAs
            ' Mode 3 computes both the required depth and the bolt stress. The depth divides the
            ' load by the bolt perimeter πd times τ, so a τ or d of 0 gives Infinity as the
            ' printed requirement.
            Case 3
                ' Required embedment depth in mm, with τ in N/mm². For example, 11100 / (π × 12 ×
                ' 1.5) = 196.3 mm.
                LuoTd = N * 1000 / (3.1415925F * LuoD * LuoTao)
                ' A bolt count of 0 gives an area of 0. LuoSigma then becomes Infinity and the
                ' stress check fails.
                LuoAs = intLuoSl * 3.1415925F * LuoD * LuoD / 4
                LuoSigma = N * 1000 / LuoAs
            Case 4
                ' This is d = √(4N / (π fy)). For example, with fy = 210, √(44400 / 210 / π) =
                ' 8.20 mm. An fy of 0 gives Infinity, and the diameter check fails.
                SlNeedD = (4 * N * 1000 / RxFy / 3.1415925F) ^ 0.5
            Case 5
                ' The connector bar stress includes γ0, but the embedded bar stress below does
                ' not. For example, d = 16 gives 201.06 mm², and with γ0 = 1.1, SigmaDj = 12210 /
                ' 201.06 = 60.73.
                Dja = 3.1415925F * DjD * DjD / 4
                SigmaDj = Gamma0 * N * 1000 / Dja
                ' For example, d = 12 and τ = 2.0 give 11100 / 75.40 = 147.2 mm of required depth.
                YmTd = N * 1000 / (3.1415925F * YmD * YmTao)
                ' Area of one embedded bar. A diameter of 12 gives 113.10 mm², so YmSigma = 11100
                ' / 113.10 = 98.14 N/mm².
                YmA = 3.1415925F * YmD * YmD / 4
                YmSigma = N * 1000 / YmA
        End Select
        ' Writing starts only after every value above has been computed, so each number printed
        ' below is final.
        With frmTestMyControl.MyRechTxt1
            WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算：", True, False)
            WriteZWL_U_D("     N&l& = N&lw& + N&0&", True, False)
            WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
            WriteZWL_U_D("               N&lw& = 1.5 × w&k& × A&w&", True, False)
            ' Wk prints with three decimals, so 0.35 appears as 0.350.
            WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(Wk, "###0.000") & "kN/m#2#；", True, False)
            WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
            WriteSpace(21, False)
            ' Spacings print with two decimals and the area with three, for example 3.60×3.00 =
            ' 10.800.
            WriteZWL_U_D(" A&w& = " & Format(LqjSpJj, "###0.00") & "×" & Format(LqjSxJj, "###0.00") & " = " & Format(Aw, "###0.000") & "m#2#；", True, False)
            ' N0 prints with one decimal while N keeps its full value. With Nw = 8.100 and N0 =
            ' 2.26, N prints as 10.360 next to an N0 shown as 2.3.
            WriteZWL_U_D("      N&0& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&0& = " & Format(N0, "###0.0"), True, False)
            WriteZWL_U_D("经计算得到 N&lw& = 1.5×" & Format(Wk, "###0.000") & "×" & Format(Aw, "###0.000") & "=" & Format(Nw, "###0.000") & "kN，", True, False)
            WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(N, "###0.000") & "kN", True, False)
            ' Tool-type ties, material type 4, are judged only by γ0 × N against the rated
            ' capacity NlMax. For example, γ0 = 1.1 and N = 11.1 give 12.21 kN, which passes
            ' against a capacity of 15 kN.
            If intClLx = 4 Then
                WriteZWL_U_D("根据工具式连墙件承载力要求，轴向力设计值需满足：", True, False)
                WriteZWL_U_D("      γ&0&N&l& = " & Format(Gamma0, "###0.00") & "×" & Format(N, "###0.000") & " = " & Format(Gamma0 * N, "###0.000") & "kN；", True, False)
                ' A value equal to the capacity passes. A blank capacity reads as 0, so any
                ' positive γ0N fails.
                If Gamma0 * N <= NlMax Then
                    ' Final verdict lines call WriteW with True, True, False for a pass and with
                    ' False, True, True for a fail. The fastener checks put a line before the
                    ' verdict whose middle argument is False.
                    WriteW("      γ&0&N&l&≤" & Format(NlMax, "###0.000") & "kN，工具式连墙件承载力满足要求!", True, True, False)
                Else
                    WriteW("      γ&0&N&l&＞" & Format(NlMax, "###0.000") & "kN，工具式连墙件承载力不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Else
            ' This strength check runs for every material type other than 4, against the limit
            ' ftd.
            WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值需满足： ", True, False)
            WriteZWL_U_D("      σ=γ&0&N&l& / A&c& ≤ 0.85f=" & Format(ftd, "###0.000") & "N/mm#2#；", True, False)
            ' The printed result is sigma itself, computed from unrounded values. It can therefore
            ' differ in the last digit from the product of the rounded numbers shown before it.
            WriteZWL_U_D("      σ = " & Format(Gamma0, "###0.00") & "×" & Format(N, "###0.000") & "×1000/" & Format(Af, "###0.000") & " = " & Format(sigma, "###0.000") & "N/mm#2#；", True, False)
            ' A result exactly equal to the limit passes.
            If sigma <= ftd Then
                WriteW("      σ≤0.85f，连墙件的设计计算满足强度设计要求!", True, True, False)
            Else
                WriteW("      σ＞0.85f，连墙件的设计计算不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
            End If
            ' Only mode 5 has the extra connector bar check. Its limit is 0.85 of the bar's own
            ' tensile strength DjFt, not the tie member's design strength.
            If intLjFs = 5 Then
                WriteZWL_U_D("既拉又撑螺栓连接类型连墙件还需验算导接件钢筋受拉强度，轴向力设计值需满足： ", True, False)
                ' The limit DjFt × 0.85 is computed inline for both the text and the comparison
                ' and is never stored in ftd. DjFt = 300 gives 255.000.
                WriteZWL_U_D("      σ=γ&0&N&l& / A&0& ≤ 0.85f=" & Format(DjFt * 0.85, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("      A&0& = π×" & Format(DjD, "###0.00") & "#2#/4 = " & Format(Dja, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("      σ = " & Format(Gamma0, "###0.00") & "×" & Format(N, "###0.000") & "×1000/" & Format(Dja, "###0.000") & " = " & Format(SigmaDj, "###0.000") & "N/mm#2#；", True, False)
                ' A value equal to the limit passes. With SigmaDj = 60.73 and a limit of 255, the
                ' connector bar passes.
                If SigmaDj <= DjFt * 0.85 Then
                    WriteW("      σ≤0.85f，导接件钢筋满足强度设计要求!", True, True, False)
                Else
                    WriteW("      σ＞0.85f，导接件钢筋不满足强度设计要求!", False, True, True)
                    gblnOpt = False
                End If
            End If
            ' Runs for the same material types as the strength check, but after the mode 5
            ' connector bar check. The report order is therefore strength, connector bar,
            ' stability.
            If intClLx <> 4 Then
            WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值需满足：", True, False)
            WriteZWL_U_D("      σ=γ&0&N&l& / φA ≤ 0.85f=" & Format(ftd, "###0.000") & "N/mm#2#；", True, False)
            WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数", True, False)
            ' L0 is printed after ×1000 with no decimals, and i and L with two, so 0.6 m and i =
            ' 15.9 print as 600/15.90=37.74. φ prints with two decimals here and three on the next
            ' line, so 0.896 appears first as 0.90 and then as 0.896.
            WriteZWL_U_D("由长细比 l/i=" & Format(L0 * 1000, "###0") & "/" & Format(i, "###0.00") & "=" & Format(L, "###0.00") & "的结果查表得到φ=" & Format(φ, "###0.00") & "；", True, False)
            WriteZWL_U_D("      σ = " & Format(Gamma0, "###0.00") & "×" & Format(N, "###0.000") & "×1000/(" & Format(φ, "###0.000") & "×" & Format(Af, "###0.000") & ") = " & Format(sigmaPhi, "###0.000") & "N/mm#2#；", True, False)
            ' A value equal to the limit passes. sigmaPhi uses the same limit ftd as the strength
            ' check.
            If sigmaPhi <= ftd Then
                WriteW("      σ≤0.85f，连墙件的设计计算满足稳定性设计要求!", True, True, False)
            Else
                WriteW("      σ＞0.85f，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
                gblnOpt = False
            End If
            End If
            ' An empty line separates the member checks from the fastener checks.
            WriteZWL_U_D("", True, False)
            ' Any non-zero type counts as a double fastener.
            If intJtKjLx = 0 Then
                ' The single-fastener branch is taken only for type 0.
                WriteZWL_U_D("连墙件杆件采用单扣件与架体连接。", True, False)
                ' The slip limit is 8.0 kN for one fastener and 12.0 kN for two. It is compared
                ' with N without γ0, and a value equal to the limit passes.
                If N <= 8 Then
                    ' The limit appears both in the comparison and as literal text in the pass and
                    ' fail messages, so changing 8 means changing the strings too. The value shown
                    ' is the same N as above.
                    WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，小于单扣件的抗滑力8.0kN，", True, False, False)
                    WriteW("连墙件与架体连接单扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，大于单扣件的抗滑力8.0kN，", False, False, True)
                    WriteW("连墙件与架体连接单扣件不满足要求!可以考虑双扣件或调整连墙件设置！", False, True, True)
                    gblnOpt = False
                End If
            Else
                ' The double-fastener branch covers every non-zero type. Its 12 kN limit is
                ' likewise written both in the comparison and in the messages.
                WriteZWL_U_D("连墙件杆件采用双扣件与架体连接。", True, False)
                If N <= 12 Then
                    WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                    WriteW("连墙件与架体连接双扣件满足要求!", True, True, False)
                Else
                    WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                    WriteW("连墙件与架体连接双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                    gblnOpt = False
                End If
            End If
            WriteZWL_U_D("", True, False)
            ' Structure-side check for the mode read with CInt. Each case writes its own formula
            ' and clears gblnOpt on failure.
            Select Case intLjFs
                Case 0
                    WriteZW_U_D("连墙件杆件与结构部分采用扣件连接方式，", False, False)
                    ' Any non-zero type counts as a double fastener, the same rule as on the frame
                    ' side.
                    If intJgKjLx = 0 Then
                        ' The structure side uses the same 8 and 12 kN limits and the same N as
                        ' the frame side. With N = 11.1 kN, a single fastener fails on both sides
                        ' and a double fastener passes on both.
                        WriteZWL_U_D("采用单扣件。", True, False)
                        If N <= 8 Then
                            WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，小于单扣件的抗滑力8.0kN，", True, False, False)
                            WriteW("连墙件与结构连接单扣件满足要求!", True, True, False)
                        Else
                            WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，大于单扣件的抗滑力8.0kN，", False, False, True)
                            WriteW("连墙件与结构连接单扣件不满足要求!可以考虑双扣件或调整连墙件设置！", False, True, True)
                            gblnOpt = False
                        End If
                    Else
                        WriteZW_U_D("采用双扣件。", False, False)
                        If N <= 12 Then
                            WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                            WriteW("连墙件与结构连接双扣件满足要求!", True, True, False)
                        Else
                            WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                            WriteW("连墙件与结构连接双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                            gblnOpt = False
                        End If
                    End If
                    ' Only mode 0 ends with an empty line. The other modes go straight to the end
                    ' of the section.
                    WriteZWL_U_D("", True, False)
                Case 1
                    ' Mode 1 runs the weld check and then the anchor bar check. Both are written
                    ' whatever the first result is, and either can clear gblnOpt.
                    WriteZWL_U_D("连墙件杆件采用焊接方式与结构部分连接，对接焊缝强度计算公式如下", True, False)
                    WriteZWL_U_D("      σ = N&l&/A ≤ f&t&", True, False)
                    ' With the numbers used above, this prints 11.100×1000/424.000 = 26.179 as the
                    ' weld stress.
                    WriteZWL_U_D("  σ = " & Format(N, "###0.000") & "×1000/" & Format(Af, "###0.000") & " = " & Format(sigmaHF, "###0.000") & "N/mm#2#；", True, False)
                    WriteZWL_U_D("  f&t& = " & Format(HfFt, "###0.000") & "N/mm#2#；", True, False)
                    ' This limit uses the weld strength at full value, without the 0.85 factor.
                    If sigmaHF <= HfFt Then
                        WriteW("      σ≤f&t&，连墙件对接焊缝的抗拉强度计算满足要求!", True, True, False)
                    Else
                        WriteW("      σ＞f&t&，连墙件对接焊缝的抗拉强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    ' The 300 in the printed formula is the same constant used when As1 was
                    ' computed.
                    WriteZWL_U_D("锚板锚筋计算公式如下", True, False)
                    WriteZWL_U_D("      As ≥ N/(0.8α&b&f&y&)", True, False)
                    WriteZWL_U_D("  其中As -- 锚筋的总截面面积", True, False)
                    WriteZWL_U_D("     α&b& -- 锚板的弯曲变形折减系数，α&b&=0.6+0.25t/d", True, False)
                    WriteZWL_U_D("     f&y& -- 锚筋的抗拉强度设计值，依据规范GB50010不应大于300N/mm#2#，故取值300N/mm#2#", True, False)
                    ' The bar count prints without decimals and the diameter with two. Four bars
                    ' of 12.00 give 452.39, which passes against a required 57.20.
                    WriteZWL_U_D("  As = " & Format(intMjGs, "###0") & "×π×" & Format(MjD, "###0.00") & "#2#/4 = " & Format(Asc, "###0.00") & "mm#2#；", True, False)
                    WriteZWL_U_D("  α&b& = 0.6+0.25×" & Format(MbT, "###0.00") & "/" & Format(MjD, "###0.00") & " = " & Format(alphaB, "###0.00"), True, False)
                    WriteZWL_U_D("  As1 = " & Format(N, "###0.000") & "×1000/(0.8×" & Format(alphaB, "###0.00") & "×300) = " & Format(As1, "###0.00") & "mm#2#；", True, False)
                    ' Passes when the supplied bar area is at least the required area.
                    If Asc >= As1 Then
                        WriteW("      As ≥ As1，锚板锚筋验算满足要求!", True, True, False)
                    Else
                        WriteW("      As ＜ As1，锚板锚筋验算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Case 2
                    ' Mode 2 is a single stress check of the combined bolt area against LuoFt.
                    WriteZWL_U_D("连墙件采用普通螺栓与结构部分连接，普通螺栓计算如下", True, False)
                    WriteZWL_U_D("      σ = N&l&/A ≤ f&t&", True, False)
                    WriteZWL_U_D("  螺栓总面积 A = " & Format(intLuoSl, "###0") & "×π×" & Format(LuoD, "###0.00") & "#2#/4 = " & Format(LuoAs, "###0.00") & "mm#2#；", True, False)
                    WriteZWL_U_D("  σ = " & Format(N, "###0.000") & "×1000/" & Format(LuoAs, "###0.00") & " = " & Format(LuoSigma, "###0.000") & "N/mm#2#；", True, False)
                    WriteZWL_U_D("  f&t& = " & Format(LuoFt, "###0.000") & "N/mm#2#；", True, False)
                    ' LuoSigma uses N without γ0 and is compared with LuoFt at full value. A
                    ' LuoSigma of 49.07 against 170 passes.
                    If LuoSigma <= LuoFt Then
                        WriteW("      σ≤f&t&，连墙件普通螺栓的抗拉强度计算满足要求!", True, True, False)
                    Else
                        WriteW("      σ＞f&t&，连墙件普通螺栓的抗拉强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Case 3
                    ' Mode 3 writes the depth requirement first and then the stress check.
                    WriteZWL_U_D("连墙件采用膨胀螺栓与结构部分连接，膨胀螺栓计算如下", True, False)
                    WriteZWL_U_D(" (1)螺栓锚固深度     h ≥ N&l&/(πdτ)", True, False)
                    WriteZWL_U_D(" (2)螺栓抗拉强度     σ = N&l&/A ≤ f&t&", True, False)
                    WriteZWL_U_D("  N&l&/(πdτ) = " & Format(N, "###0.000") & "×1000/(π×" & Format(LuoD, "###0.00") & "×" & Format(LuoTao, "###0.00") & ") = " & Format(LuoTd, "###0.00") & "mm；", True, False)
                    ' The required depth is only printed as a condition. No actual depth is read
                    ' for mode 3, so only the stress comparison below can clear gblnOpt.
                    WriteZWL_U_D("  螺栓锚固深度需满足 h ≥ " & Format(LuoTd, "###0.00") & "mm；", True, False)
                    WriteZWL_U_D("  螺栓总面积 A = " & Format(intLuoSl, "###0") & "×π×" & Format(LuoD, "###0.00") & "#2#/4 = " & Format(LuoAs, "###0.00") & "mm#2#；", True, False)
                    WriteZWL_U_D("  σ = " & Format(N, "###0.000") & "×1000/" & Format(LuoAs, "###0.00") & " = " & Format(LuoSigma, "###0.000") & "N/mm#2#；", True, False)
                    WriteZWL_U_D("  f&t& = " & Format(LuoFt, "###0.000") & "N/mm#2#；", True, False)
                    ' The same stress comparison as mode 2, at full LuoFt.
                    If LuoSigma <= LuoFt Then
                        WriteW("      σ≤f&t&，连墙件膨胀螺栓的抗拉强度计算满足要求!", True, True, False)
                    Else
                        WriteW("      σ＞f&t&，连墙件膨胀螺栓的抗拉强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Case 4
                    ' Mode 4 turns the stress rule into a minimum bar diameter and compares it
                    ' with the chosen diameter.
                    WriteZWL_U_D("连墙件采用软拉硬撑方式与结构部分连接，拉接柔性钢筋计算如下", True, False)
                    WriteZWL_U_D("      σ = N&l&/A ≤ f&y&，   A = πd#2#/4", True, False)
                    ' RxFy prints with two decimals and the result with three:
                    ' (4×11.100×1000/π/210.00)^0.5 = 8.204. A chosen 10 mm bar therefore passes
                    ' and an 8 mm bar fails.
                    WriteZWL_U_D("所以钢筋直径需满足：d ≥ (4×" & Format(N, "###0.000") & "×1000/π/" & Format(RxFy, "###0.00") & ")#0.5# = " & Format(SlNeedD, "###0.000") & "mm.", True, False)
                    WriteZWL_U_D("实际选用钢筋直径为：d&0& = " & Format(RxD, "###0.00") & "mm；", True, False)
                    ' Passes when the required diameter does not exceed the chosen one.
                    If SlNeedD <= RxD Then
                        WriteW("      柔性钢筋直径选择满足要求!", True, True, False)
                    Else
                        WriteW("      柔性钢筋直径选择偏小，不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                Case 5
                    ' Mode 5 checks anchorage depth, then bar stress, then the disc limit for type
                    ' 2 only.
                    WriteZWL_U_D("连墙件采用钢筋预埋杆件与结构部分连接，螺纹钢筋计算如下", True, False)
                    WriteZWL_U_D(" (1)钢筋锚固深度     h ≥ N&l&/(πdτ)", True, False)
                    WriteZWL_U_D(" (2)钢筋抗拉强度     σ = N&l&/A ≤ f&t&", True, False)
                    WriteZWL_U_D("  N&l&/(πdτ) = " & Format(N, "###0.000") & "×1000/(π×" & Format(YmD, "###0.00") & "×" & Format(YmTao, "###0.00") & ") = " & Format(YmTd, "###0.00") & "mm；", True, False)
                    ' The actual depth YmH comes straight from the input. A depth of 200 mm
                    ' against a required 147.2 passes.
                    WriteZWL_U_D("  钢筋实际锚固深度 h = " & Format(YmH, "###0.00") & "mm；", True, False)
                    ' Passes when the required depth does not exceed the actual depth.
                    If YmTd <= YmH Then
                        WriteW("      h ≥ N&l&/(πdτ)，钢筋锚固深度验算满足要求!", True, True, False)
                    Else
                        WriteW("      h ＜ N&l&/(πdτ)，钢筋锚固深度验算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    ' Area and stress are written after the depth verdict, so the two verdicts
                    ' appear one after the other in that order.
                    WriteZWL_U_D("  钢筋面积 A = π×" & Format(YmD, "###0.00") & "#2#/4 = " & Format(YmA, "###0.00") & "mm#2#；", True, False)
                    WriteZWL_U_D("  σ = " & Format(N, "###0.000") & "×1000/" & Format(YmA, "###0.00") & " = " & Format(YmSigma, "###0.000") & "N/mm#2#；", True, False)
                    WriteZWL_U_D("  f&t& = " & Format(DjFt, "###0.000") & "N/mm#2#；", True, False)
                    ' The embedded bar stress is checked against the connector bar strength DjFt
                    ' at full value.
                    If YmSigma <= DjFt Then
                        WriteW("      σ≤f&t&，钢筋抗拉强度计算满足要求!", True, True, False)
                    Else
                        WriteW("      σ＞f&t&，钢筋抗拉强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    ' Only type 2 adds the fixed 40 kN limit on the connection disc. It is
                    ' compared with N without γ0.
                    If intJlyc = 2 Then
                        ' N is printed again before the disc check. Every other type ends mode 5
                        ' after the bar stress check.
                        WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(N, "###0.000") & "kN", True, False)
                        ' A value equal to 40 passes, and N = 11.1 kN is well under it. The limit
                        ' also appears as literal text in both messages.
                        If N <= 40 Then
                            WriteW("      N&l&≤40kN，节点连接盘抗拉强度计算满足要求!", True, True, False)
                        Else
                            WriteW("      N&l&＞40kN，节点连接盘抗拉强度计算不满足要求!", False, True, True)
                            gblnOpt = False
                        End If
                    End If
                ' An unknown mode writes this message but does not clear gblnOpt, so the overall
                ' conclusion can still read as passed.
                Case Else
                    WriteZWL_U_D("类型选择错误，或数据转换错误，请与开发者联系！", True, False)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Writes the wall-tie parameters and checks into another report, without a section heading or
    ''' conclusion. It differs from WriteForceCalculation in three ways: wind is only included when
    ''' the wind flag is 1, γ0 below 0.9 is replaced by 1, and it always returns True. strPath must
    ''' end with a separator.
    ''' </summary>
    Function LqjWriteBookFunction(ByVal strPath As String) As Boolean
        Dim blnLqjSuccess As Boolean = False
        ' This overwrites the field that WriteJiSuanShu also sets, so the sketch path for this
        ' call comes only from this argument.
        strBmpPath = strPath
        ' The sketch is 75×75 here, or 45×45 after the 0.6 scaling for mode 5.
        Dim ImgWidth As Double = 75
        Dim ImgHeight As Double = 75

        Dim intPowerBmp As Integer
        Dim strPicName As String
        strPicName = ""
        ' Unlike the sections of WriteBook, no SetHead_2 or SetDefault call comes before this
        ' label.
        WriteZW_U_D("连墙件相关参数：", False, False)
        ' Prints the layout type in the place where WriteBasicValue prints frame type, height and
        ' spacings. The frame values are neither printed nor read in this method.
        WriteZWL_U_D("连墙件布置方式为" & getdata(FindValue("连墙件布置方式数值", "")) & "，", True, False)
        WriteZW_U_D("连墙件水平间距" & getdata(FindValue("连墙件水平间距", "")) & "m，", False, False)
        WriteZWL_U_D("竖向间距" & getdata(FindValue("连墙件竖向间距", "")) & "m，", True, False)
        WriteZWL_U_D("连墙件计算长度" & getdata(FindValue("连墙件计算长度", "")) & "m，", True, False)
        WriteZWL_U_D("连墙件约束脚手架平面外变形轴向力" & getdata(FindValue("连墙件约束脚手架平面外变形轴向力", "")) & "kN，", True, False)
        WriteZW_U_D("连墙件与架体扣件连接类型选择" & getdata(FindValue("连墙件与架体扣件连接类型数值", "")) & "，", False, False)
        WriteZWL_U_D("连墙件与结构连接方式采用" & getdata(FindValue("连墙件连接方式数值", "")) & "，", True, False)
        ' Same mode handling as WriteBasicValue. Unknown modes are shown as a fastener connection.
        Select Case CInt(Int(getdata(FindValue("连墙件连接方式", ""))))
            Case 0
                WriteZWL_U_D("与结构连接采用" & getdata(FindValue("连墙件与结构扣件连接类型数值", "")) & "。", True, False)
                strPicName = "Lian_KouJ.jpg"
            Case 1
                WriteZWL_U_D("对接焊缝抗拉抗压强度" & getdata(FindValue("连墙件对接焊缝抗拉抗压强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("预埋件锚板厚度" & getdata(FindValue("连墙件预埋件锚板厚度", "")) & "mm，", True, False)
                WriteZWL_U_D("预埋件锚筋直径" & getdata(FindValue("连墙件预埋件锚筋直径", "")) & "mm，", True, False)
                WriteZWL_U_D("锚筋个数" & getdata(FindValue("连墙件预埋件锚筋个数", "")) & "，", True, False)
                WriteZWL_U_D("锚筋材料类型选用" & getdata(FindValue("连墙件预埋件锚筋材料类型数值", "")) & "，", True, False)
                strPicName = "Lian_HanF.jpg"
            Case 2
                WriteZWL_U_D("螺栓直径为" & getdata(FindValue("连墙件螺栓直径", "")) & "mm，", True, False)
                WriteZWL_U_D("螺栓数量" & getdata(FindValue("连墙件螺栓数量", "")) & "，", True, False)
                WriteZWL_U_D("螺栓抗拉强度设计值f&t&=" & getdata(FindValue("连墙件螺栓抗拉强度设计值", "")) & "N/mm#2#，", True, False)
                strPicName = "Lian_LuoS.jpg"
            Case 3
                WriteZWL_U_D("螺栓直径" & getdata(FindValue("连墙件螺栓直径", "")) & "mm，", True, False)
                WriteZWL_U_D("螺栓数量" & getdata(FindValue("连墙件螺栓数量", "")) & "，", True, False)
                WriteZWL_U_D("螺栓抗拉强度设计值f&t&=" & getdata(FindValue("连墙件螺栓抗拉强度设计值", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("混凝土与螺栓容许粘结强度τ=" & getdata(FindValue("连墙件混凝土与螺栓容许粘结强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("混凝土强度等级" & getdata(FindValue("连墙件混凝土强度等级数值", "")) & "，", True, False)
                strPicName = "Lian_LuoS.jpg"
            Case 4
                WriteZWL_U_D("拉结柔性钢筋抗拉强度为" & getdata(FindValue("拉结柔性钢筋抗拉强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("柔性钢筋直径为" & getdata(FindValue("柔性钢筋直径", "")) & "mm，", True, False)
                strPicName = "Lian_LaJie.jpg"
            Case 5
                WriteZWL_U_D("既拉又撑连墙件形式为" & getdata(FindValue("连墙件既拉又撑类型数值", "")) & "，", True, False)
                WriteZWL_U_D("导接件钢筋直径为" & getdata(FindValue("导接件钢筋直径", "")) & "mm，钢筋抗拉强度为" & getdata(FindValue("导接件钢筋抗拉强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("预埋钢筋直径为" & getdata(FindValue("V字型预埋螺纹钢筋直径", "")) & "mm，", True, False)
                WriteZWL_U_D("混凝土与钢筋容许粘结强度为" & getdata(FindValue("混凝土与螺纹钢筋容许粘结强度", "")) & "N/mm#2#，", True, False)
                WriteZWL_U_D("钢筋锚固深度为" & getdata(FindValue("螺纹钢筋锚固深度", "")) & "mm，", True, False)
                strPicName = getdata(FindValue("连墙件计算书配图", ""))
                ImgWidth *= 0.6
                ImgHeight *= 0.6
            Case Else
                WriteZWL_U_D("与结构连接采用" & getdata(FindValue("连墙件与结构扣件连接类型数值", "")) & "。", True, False)
                strPicName = "Lian_KouJ.jpg"
        End Select
        ' The material text is the same as in WriteBasicValue. Only type 4 changes which checks
        ' run below.
        Select Case CInt(Int(getdata(FindValue("连墙件材料类型", ""))))
            Case 0
                WriteZWL_U_D("连墙件材料：钢管" & "Φ" & getdata(FindValue("连墙件钢管直径数值", "")) & "×" & getdata(FindValue("连墙件钢管壁厚数值", "")) & "mm", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 1
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 2
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 3
                WriteZWL_U_D("连墙件材料选择" & getdata(FindValue("连墙件材料型号数值", "")) & "，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
            Case 4
                WriteZW_U_D("连墙件材料选择工具式连墙件，", False, False)
                WriteZWL_U_D("单个连墙件最大承载力为" & getdata(FindValue("连墙件单个连墙件最大承载力", "")) & "kN。", True, False)
            Case Else
                WriteZWL_U_D("连墙件材料选择自定义类型，", True, False)
                WriteZW_U_D("截面积 A=" & getdata(FindValue("连墙件截面积", "")) & "mm#2#，", False, False)
                WriteZWL_U_D("回转半径 i=" & getdata(FindValue("连墙件回转半径", "")) & "mm，", True, False)
                WriteZWL_U_D("连墙件抗压强度设计值" & getdata(FindValue("连墙件抗压强度设计值", "")) & "N/mm#2#.", True, False)
        End Select
        ' Only the standard value is printed, even when wind is switched off and Wk is set to 0
        ' below.
        WriteZWL_U_D("风荷载标准值 w&k&=" & getdata(FindValue("连墙件风荷载标准值", "")) & "kN/m#2#", True, False)
        WriteSpace(6, False)
        ' This uses PowerBmp, which WriteJiSuanShu sets to Nothing when it ends. On one instance,
        ' this method therefore has to run before WriteJiSuanShu.
        PowerBmp.Pow_InsertBmpFile(strBmpPath & "bmp\" & strPicName, ImgWidth, ImgHeight, True, False)

        ' The caption and SetDefault end the parameter block before any input is read as a number.
        WriteZWL_U_D("         图  连墙件示意图", True, False)
        SetDefault(False)

        ' These are the same locals as in WriteForceCalculation, except the frame geometry, basic
        ' pressure, wind coefficients and custom-wind flag, which this method does not read.
        Dim Af As Double            '连墙件截面积
        Dim alphaB As Double        'αb 锚板的弯曲变形折减系数
        Dim Asc As Double           '锚筋的总截面面积
        Dim As1 As Double           '锚筋需要的面积
        Dim Aw As Double            '迎风面积
        Dim LuoAs As Double         '螺栓总面积
        Dim LuoD As Double          '螺栓直径
        Dim LuoTd As Double         '螺栓需要的锚固深度
        Dim LuoSigma As Double      '螺栓应力
        Dim KjZjXs As Double        '扣件抗滑移折减系数
        Dim Dja As Double           '导接件钢筋面积
        Dim DjD As Double           '导接件钢筋直径
        Dim SigmaDj As Double       '导接件钢筋应力
        Dim DjFt As Double          '导接件钢筋抗拉强度
        Dim LqjSpJj As Double       '连墙件水平间距
        Dim LqjSxJj As Double       '连墙件竖向间距
        Dim φ As Double             '轴心受压杆件稳定系数
        Dim NlMax As Double         '单个连墙件最大承载力
        Dim Gamma0 As Double        '结构重要性系数
        Dim i As Double             '截面的回转半径
        Dim L As Double             '长细比
        Dim L0 As Double            '计算长度
        Dim MjD As Double           '锚筋直径
        Dim MbT As Double           '锚板厚度
        Dim N0 As Double            '连墙件约束脚手架平面外变形所产生的轴向力
        Dim N As Double             '连墙件轴向力设计值
        Dim Nw As Double            '风荷载作用下连墙件的轴力
        Dim RxD As Double           '柔性钢筋直径
        Dim SlNeedD As Double       '柔性钢筋需要的直径
        Dim ftd As Double           '0.85f
        Dim sigma As Double         '强度验算应力
        Dim sigmaPhi As Double      '稳定验算应力
        Dim LuoFt As Double         '螺栓抗拉强度设计值
        Dim LuoTao As Double        '混凝土与螺栓容许粘结强度
        Dim RxFy As Double          '柔性钢筋抗拉强度
        Dim HfFt As Double          '对接焊缝强度
        Dim Fd As Double            '连墙件抗压强度设计值
        Dim sigmaHF As Double       '对接焊缝应力
        Dim YmH As Double           '螺纹钢筋锚固深度
        Dim YmA As Double           '预埋钢筋面积
        Dim YmD As Double           '预埋螺纹钢筋直径
        Dim YmTd As Double          '预埋钢筋需要的锚固深度
        Dim YmSigma As Double       '预埋钢筋应力
        Dim YmTao As Double         '混凝土与螺纹钢筋容许粘结强度
        Dim WkInput As Double       '风荷载标准值输入
        Dim Wk As Double            '风荷载标准值
        Dim intLuoSl As Integer     '螺栓数量
        Dim intJlyc As Integer      '既拉又撑类型
        Dim intMjGs As Integer      '锚筋个数
        Dim intClLx As Integer      '连墙件材料类型
        Dim intLjFs As Integer      '连墙件连接方式
        Dim intJtKjLx As Integer    '与架体扣件连接类型
        Dim intJgKjLx As Integer    '与结构扣件连接类型
        Dim strHntDj As String      '混凝土强度等级
        Dim strMjCl As String       '锚筋材料类型

        ' Inputs are read after the parameter text and sketch have been written. A CInt exception
        ' here leaves the parameter block in the report with no checks after it.
        LqjSpJj = Val(getdata(FindValue("连墙件水平间距", "")))
        LqjSxJj = Val(getdata(FindValue("连墙件竖向间距", "")))
        L0 = Val(getdata(FindValue("连墙件计算长度", "")))
        N0 = Val(getdata(FindValue("连墙件约束脚手架平面外变形轴向力", "")))
        intJtKjLx = CInt(getdata(FindValue("连墙件与架体扣件连接类型", "")))
        KjZjXs = Val(getdata(FindValue("连墙件扣件抗滑移折减系数", "")))
        ' CInt rounds where the mode text above used Int. A stored 2.7 is described as mode 2 but
        ' checked as mode 3.
        intLjFs = CInt(getdata(FindValue("连墙件连接方式", "")))
        intJgKjLx = CInt(getdata(FindValue("连墙件与结构扣件连接类型", "")))
        HfFt = Val(getdata(FindValue("连墙件对接焊缝抗拉抗压强度", "")))
        MbT = Val(getdata(FindValue("连墙件预埋件锚板厚度", "")))
        MjD = Val(getdata(FindValue("连墙件预埋件锚筋直径", "")))
        intMjGs = CInt(getdata(FindValue("连墙件预埋件锚筋个数", "")))
        strMjCl = getdata(FindValue("连墙件预埋件锚筋材料类型", ""))
        LuoD = Val(getdata(FindValue("连墙件螺栓直径", "")))
        intLuoSl = CInt(getdata(FindValue("连墙件螺栓数量", "")))
        LuoTao = Val(getdata(FindValue("连墙件混凝土与螺栓容许粘结强度", "")))
        LuoFt = Val(getdata(FindValue("连墙件螺栓抗拉强度设计值", "")))
        strHntDj = getdata(FindValue("连墙件混凝土强度等级", ""))
        RxFy = Val(getdata(FindValue("拉结柔性钢筋抗拉强度", "")))
        RxD = Val(getdata(FindValue("柔性钢筋直径", "")))
        intJlyc = CInt(getdata(FindValue("连墙件既拉又撑类型", "")))
        DjD = Val(getdata(FindValue("导接件钢筋直径", "")))
        DjFt = Val(getdata(FindValue("导接件钢筋抗拉强度", "")))
        YmD = Val(getdata(FindValue("V字型预埋螺纹钢筋直径", "")))
        YmTao = Val(getdata(FindValue("混凝土与螺纹钢筋容许粘结强度", "")))
        YmH = Val(getdata(FindValue("螺纹钢筋锚固深度", "")))
        intClLx = CInt(getdata(FindValue("连墙件材料类型", "")))
        Af = Val(getdata(FindValue("连墙件截面积", "")))
        i = Val(getdata(FindValue("连墙件回转半径", "")))
        Fd = Val(getdata(FindValue("连墙件抗压强度设计值", "")))
        NlMax = Val(getdata(FindValue("连墙件单个连墙件最大承载力", "")))
        ' In this method intPowerBmp holds the wind switch. Empty or non-numeric text throws.
        intPowerBmp = CInt(getdata(FindValue("连墙件风荷是否考虑", "")))
        ' Any switch value other than 1, such as 0 or 2, counts as wind off.
        WkInput = 0
        ' With wind off, Wk stays 0, so Nw = 0 and N = N0.
        If intPowerBmp = 1 Then WkInput = Val(getdata(FindValue("连墙件风荷载标准值", "")))
        Gamma0 = Val(getdata(FindValue("连墙件结构重要性系数", "")))
        ' Any γ0 below 0.9, including 0 from a blank value, becomes 1. For example, 0.85 becomes
        ' 1, while 0.9 and 1.1 are kept.
        If Gamma0 < 0.9 Then Gamma0 = 1
        ' Wk comes only from the wind switch, and this method has no custom-wind branch.
        Wk = WkInput
        ' From here the arithmetic matches WriteForceCalculation. Aw is in m², N is in kN, and
        ' stresses are in N/mm².
        Aw = LqjSpJj * LqjSxJj
        Nw = 1.5 * Wk * Aw
        ' With wind off and N0 = 3, N = 3 kN and sigma = 1.0×3×1000/424 = 7.08 N/mm². Every check
        ' then sees only the out-of-plane force.
        N = Nw + N0
        L = L0 * 1000 / i
        φ = yTable.Getφ3(L, -1)
        sigma = Gamma0 * N * 1000 / Af
        sigmaPhi = Gamma0 * N * 1000 / Af / φ
        ' The limit is 0.85 × Fd as in WriteForceCalculation. A blank Fd gives ftd = 0, so any
        ' positive stress fails both member checks.
        ftd = 0.85 * Fd
        ' As in WriteForceCalculation, only the chosen mode's values are computed. The others stay
        ' 0 and are never printed.
        Select Case intLjFs
            Case 0
            Case 1
                ' The weld stress leaves out γ0 even though γ0 was adjusted above.
                sigmaHF = N * 1000 / Af
                Asc = intMjGs * 3.1415925F * MjD * MjD / 4
                alphaB = 0.6 + 0.25 * MbT / MjD
                As1 = N * 1000 / (0.8 * alphaB * 300)
            Case 2
                LuoAs = intLuoSl * 3.1415925F * LuoD * LuoD / 4
                LuoSigma = N * 1000 / LuoAs
            Case 3
                LuoTd = N * 1000 / (3.1415925F * LuoD * LuoTao)
                LuoAs = intLuoSl * 3.1415925F * LuoD * LuoD / 4
                LuoSigma = N * 1000 / LuoAs
            Case 4
                ' With wind off, N0 = 3 and fy = 210, this gives √(12000/210/π) = 4.26 mm.
                SlNeedD = (4 * N * 1000 / RxFy / 3.1415925F) ^ 0.5
            Case 5
                Dja = 3.1415925F * DjD * DjD / 4
                ' Of the mode values, only this stress uses the adjusted γ0.
                SigmaDj = Gamma0 * N * 1000 / Dja
                YmTd = N * 1000 / (3.1415925F * YmD * YmTao)
                YmA = 3.1415925F * YmD * YmD / 4
                YmSigma = N * 1000 / YmA
        End Select
        ' An empty call comes before the label, and the checks follow without a heading.
        WriteZW_U_D("", False, False)
        WriteZW_U_D("连墙件计算：", False, False)
        WriteZWL_U_D("连墙件的轴向力计算值应按照下式计算，", True, False)
        WriteZWL_U_D("     N&l& = N&lw& + N&0&", True, False)
        WriteZWL_U_D("其中  N&lw& —— 风荷载产生的连墙件轴向力设计值(kN)，应按照下式计算：", True, False)
        WriteZWL_U_D("               N&lw& = 1.5 × w&k& × A&w&", True, False)
        WriteZWL_U_D("      w&k& —— 风荷载标准值，w&k& = " & Format(Wk, "###0.000") & "kN/m#2#；", True, False)
        WriteZWL_U_D("      A&w& —— 每个连墙件的覆盖面积内脚手架外侧的迎风面积:", True, False)
        WriteSpace(21, False)
        WriteZWL_U_D(" A&w& = " & Format(LqjSpJj, "###0.00") & "×" & Format(LqjSxJj, "###0.00") & " = " & Format(Aw, "###0.000") & "m#2#；", True, False)
        WriteZWL_U_D("      N&0& —— 连墙件约束脚手架平面外变形所产生的轴向力(kN)；N&0& = " & Format(N0, "###0.0"), True, False)
        ' With wind off this prints 1.5×0.000×10.800=0.000kN, so N equals N0.
        WriteZWL_U_D("经计算得到 N&lw& = 1.5×" & Format(Wk, "###0.000") & "×" & Format(Aw, "###0.000") & "=" & Format(Nw, "###0.000") & "kN，", True, False)
        WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(N, "###0.000") & "kN", True, False)
        ' The tool-type check uses γ0 after the 0.9 rule. A stored 0.85 appears as 1.00 in the
        ' text and is used as 1 in the comparison.
        If intClLx = 4 Then
            WriteZWL_U_D("根据工具式连墙件承载力要求，轴向力设计值需满足：", True, False)
            WriteZWL_U_D("      γ&0&N&l& = " & Format(Gamma0, "###0.00") & "×" & Format(N, "###0.000") & " = " & Format(Gamma0 * N, "###0.000") & "kN；", True, False)
            If Gamma0 * N <= NlMax Then
                WriteW("      γ&0&N&l&≤" & Format(NlMax, "###0.000") & "kN，工具式连墙件承载力满足要求!", True, True, False)
            Else
                WriteW("      γ&0&N&l&＞" & Format(NlMax, "###0.000") & "kN，工具式连墙件承载力不满足要求!", False, True, True)
                gblnOpt = False
            End If
        Else
        ' Strength check for material types other than 4, with the same limit ftd as in
        ' WriteForceCalculation.
        WriteZWL_U_D("根据连墙件杆件强度要求，轴向力设计值需满足： ", True, False)
        WriteZWL_U_D("      σ=γ&0&N&l& / A&c& ≤ 0.85f=" & Format(ftd, "###0.000") & "N/mm#2#；", True, False)
        WriteZWL_U_D("      σ = " & Format(Gamma0, "###0.00") & "×" & Format(N, "###0.000") & "×1000/" & Format(Af, "###0.000") & " = " & Format(sigma, "###0.000") & "N/mm#2#；", True, False)
        ' Same pass and fail rules as in WriteForceCalculation. Every failure here clears the
        ' shared gblnOpt.
        If sigma <= ftd Then
            WriteW("      σ≤0.85f，连墙件的设计计算满足强度设计要求!", True, True, False)
        Else
            WriteW("      σ＞0.85f，连墙件的设计计算不满足强度设计要求!", False, True, True)
            gblnOpt = False
        End If
        End If
        ' Mode 5 connector bar check. The stress includes the adjusted γ0, and the limit is 0.85 ×
        ' DjFt.
        If intLjFs = 5 Then
            WriteZWL_U_D("既拉又撑螺栓连接类型连墙件还需验算导接件钢筋受拉强度，轴向力设计值需满足： ", True, False)
            WriteZWL_U_D("      σ=γ&0&N&l& / A&0& ≤ 0.85f=" & Format(DjFt * 0.85, "###0.000") & "N/mm#2#；", True, False)
            WriteZWL_U_D("      A&0& = π×" & Format(DjD, "###0.00") & "#2#/4 = " & Format(Dja, "###0.00") & "mm#2#；", True, False)
            WriteZWL_U_D("      σ = " & Format(Gamma0, "###0.00") & "×" & Format(N, "###0.000") & "×1000/" & Format(Dja, "###0.000") & " = " & Format(SigmaDj, "###0.000") & "N/mm#2#；", True, False)
            If SigmaDj <= DjFt * 0.85 Then
                WriteW("      σ≤0.85f，导接件钢筋满足强度设计要求!", True, True, False)
            Else
                WriteW("      σ＞0.85f，导接件钢筋不满足强度设计要求!", False, True, True)
                gblnOpt = False
            End If
        End If
        ' The stability check comes after the connector bar check, as it does in
        ' WriteForceCalculation.
        If intClLx <> 4 Then
        WriteZWL_U_D("根据连墙件杆件稳定性要求，轴向力设计值需满足：", True, False)
        WriteZWL_U_D("      σ=γ&0&N&l& / φA ≤ 0.85f=" & Format(ftd, "###0.000") & "N/mm#2#；", True, False)
        WriteZWL_U_D("其中 φ —— 轴心受压立杆的稳定系数", True, False)
        ' Same formatting as in WriteForceCalculation. L0 ×1000 prints without decimals, and φ
        ' prints with two decimals here and three on the next line.
        WriteZWL_U_D("由长细比 l/i=" & Format(L0 * 1000, "###0") & "/" & Format(i, "###0.00") & "=" & Format(L, "###0.00") & "的结果查表得到φ=" & Format(φ, "###0.00") & "；", True, False)
        WriteZWL_U_D("      σ = " & Format(Gamma0, "###0.00") & "×" & Format(N, "###0.000") & "×1000/(" & Format(φ, "###0.000") & "×" & Format(Af, "###0.000") & ") = " & Format(sigmaPhi, "###0.000") & "N/mm#2#；", True, False)
        If sigmaPhi <= ftd Then
            WriteW("      σ≤0.85f，连墙件的设计计算满足稳定性设计要求!", True, True, False)
        Else
            WriteW("      σ＞0.85f，连墙件的设计计算不满足稳定性设计要求!", False, True, True)
            gblnOpt = False
        End If
        End If
        WriteZWL_U_D("", True, False)
        ' Frame-side fastener check. Type 0 is single with an 8 kN limit, any other value is
        ' double with a 12 kN limit, and both compare N without γ0.
        If intJtKjLx = 0 Then
            WriteZWL_U_D("连墙件杆件采用单扣件与架体连接。", True, False)
            If N <= 8 Then
                WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，小于单扣件的抗滑力8.0kN，", True, False, False)
                WriteW("连墙件与架体连接单扣件满足要求!", True, True, False)
            Else
                WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，大于单扣件的抗滑力8.0kN，", False, False, True)
                WriteW("连墙件与架体连接单扣件不满足要求!可以考虑双扣件或调整连墙件设置！", False, True, True)
                gblnOpt = False
            End If
        Else
            WriteZWL_U_D("连墙件杆件采用双扣件与架体连接。", True, False)
            If N <= 12 Then
                WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                WriteW("连墙件与架体连接双扣件满足要求!", True, True, False)
            Else
                WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                WriteW("连墙件与架体连接双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                gblnOpt = False
            End If
        End If
        WriteZWL_U_D("", True, False)
        ' Structure-side check by mode, with the same limits and messages as in
        ' WriteForceCalculation.
        Select Case intLjFs
            Case 0
                WriteZW_U_D("连墙件杆件与结构部分采用扣件连接方式，", False, False)
                ' With wind off N is just N0, so N0 = 3, for example, passes both the single and
                ' the double fastener limit.
                If intJgKjLx = 0 Then
                    WriteZWL_U_D("采用单扣件。", True, False)
                    If N <= 8 Then
                        WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，小于单扣件的抗滑力8.0kN，", True, False, False)
                        WriteW("连墙件与结构连接单扣件满足要求!", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，大于单扣件的抗滑力8.0kN，", False, False, True)
                        WriteW("连墙件与结构连接单扣件不满足要求!可以考虑双扣件或调整连墙件设置！", False, True, True)
                        gblnOpt = False
                    End If
                Else
                    WriteZW_U_D("采用双扣件。", False, False)
                    If N <= 12 Then
                        WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，小于双扣件的抗滑力12.0kN，", True, False, False)
                        WriteW("连墙件与结构连接双扣件满足要求!", True, True, False)
                    Else
                        WriteW("经过计算得到 N&1&=" & Format(N, "###0.000") & "kN，大于双扣件的抗滑力12.0kN，", False, False, True)
                        WriteW("连墙件与结构连接双扣件不满足要求!可以考虑调整连墙件设置或其他方式！", False, True, True)
                        gblnOpt = False
                    End If
                End If
                WriteZWL_U_D("", True, False)
            Case 1
                ' For mode 1 the weld check and the anchor bar check are both always written.
                WriteZWL_U_D("连墙件杆件采用焊接方式与结构部分连接，对接焊缝强度计算公式如下", True, False)
                WriteZWL_U_D("      σ = N&l&/A ≤ f&t&", True, False)
                WriteZWL_U_D("  σ = " & Format(N, "###0.000") & "×1000/" & Format(Af, "###0.000") & " = " & Format(sigmaHF, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("  f&t& = " & Format(HfFt, "###0.000") & "N/mm#2#；", True, False)
                If sigmaHF <= HfFt Then
                    WriteW("      σ≤f&t&，连墙件对接焊缝的抗拉强度计算满足要求!", True, True, False)
                Else
                    WriteW("      σ＞f&t&，连墙件对接焊缝的抗拉强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("锚板锚筋计算公式如下", True, False)
                WriteZWL_U_D("      As ≥ N/(0.8α&b&f&y&)", True, False)
                WriteZWL_U_D("  其中As -- 锚筋的总截面面积", True, False)
                WriteZWL_U_D("     α&b& -- 锚板的弯曲变形折减系数，α&b&=0.6+0.25t/d", True, False)
                WriteZWL_U_D("     f&y& -- 锚筋的抗拉强度设计值，依据规范GB50010不应大于300N/mm#2#，故取值300N/mm#2#", True, False)
                WriteZWL_U_D("  As = " & Format(intMjGs, "###0") & "×π×" & Format(MjD, "###0.00") & "#2#/4 = " & Format(Asc, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("  α&b& = 0.6+0.25×" & Format(MbT, "###0.00") & "/" & Format(MjD, "###0.00") & " = " & Format(alphaB, "###0.00"), True, False)
                WriteZWL_U_D("  As1 = " & Format(N, "###0.000") & "×1000/(0.8×" & Format(alphaB, "###0.00") & "×300) = " & Format(As1, "###0.00") & "mm#2#；", True, False)
                If Asc >= As1 Then
                    WriteW("      As ≥ As1，锚板锚筋验算满足要求!", True, True, False)
                Else
                    WriteW("      As ＜ As1，锚板锚筋验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Case 2
                ' Bolt stress is compared with LuoFt at full value, using N without γ0.
                WriteZWL_U_D("连墙件采用普通螺栓与结构部分连接，普通螺栓计算如下", True, False)
                WriteZWL_U_D("      σ = N&l&/A ≤ f&t&", True, False)
                WriteZWL_U_D("  螺栓总面积 A = " & Format(intLuoSl, "###0") & "×π×" & Format(LuoD, "###0.00") & "#2#/4 = " & Format(LuoAs, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("  σ = " & Format(N, "###0.000") & "×1000/" & Format(LuoAs, "###0.00") & " = " & Format(LuoSigma, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("  f&t& = " & Format(LuoFt, "###0.000") & "N/mm#2#；", True, False)
                If LuoSigma <= LuoFt Then
                    WriteW("      σ≤f&t&，连墙件普通螺栓的抗拉强度计算满足要求!", True, True, False)
                Else
                    WriteW("      σ＞f&t&，连墙件普通螺栓的抗拉强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Case 3
                ' The depth requirement is only printed, and only the stress is compared.
                WriteZWL_U_D("连墙件采用膨胀螺栓与结构部分连接，膨胀螺栓计算如下", True, False)
                WriteZWL_U_D(" (1)螺栓锚固深度     h ≥ N&l&/(πdτ)", True, False)
                WriteZWL_U_D(" (2)螺栓抗拉强度     σ = N&l&/A ≤ f&t&", True, False)
                WriteZWL_U_D("  N&l&/(πdτ) = " & Format(N, "###0.000") & "×1000/(π×" & Format(LuoD, "###0.00") & "×" & Format(LuoTao, "###0.00") & ") = " & Format(LuoTd, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("  螺栓锚固深度需满足 h ≥ " & Format(LuoTd, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("  螺栓总面积 A = " & Format(intLuoSl, "###0") & "×π×" & Format(LuoD, "###0.00") & "#2#/4 = " & Format(LuoAs, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("  σ = " & Format(N, "###0.000") & "×1000/" & Format(LuoAs, "###0.00") & " = " & Format(LuoSigma, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("  f&t& = " & Format(LuoFt, "###0.000") & "N/mm#2#；", True, False)
                If LuoSigma <= LuoFt Then
                    WriteW("      σ≤f&t&，连墙件膨胀螺栓的抗拉强度计算满足要求!", True, True, False)
                Else
                    WriteW("      σ＞f&t&，连墙件膨胀螺栓的抗拉强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Case 4
                ' The required diameter is compared with the chosen diameter. An RxFy of 0 gives
                ' Infinity, and the check fails.
                WriteZWL_U_D("连墙件采用软拉硬撑方式与结构部分连接，拉接柔性钢筋计算如下", True, False)
                WriteZWL_U_D("      σ = N&l&/A ≤ f&y&，   A = πd#2#/4", True, False)
                WriteZWL_U_D("所以钢筋直径需满足：d ≥ (4×" & Format(N, "###0.000") & "×1000/π/" & Format(RxFy, "###0.00") & ")#0.5# = " & Format(SlNeedD, "###0.000") & "mm.", True, False)
                WriteZWL_U_D("实际选用钢筋直径为：d&0& = " & Format(RxD, "###0.00") & "mm；", True, False)
                If SlNeedD <= RxD Then
                    WriteW("      柔性钢筋直径选择满足要求!", True, True, False)
                Else
                    WriteW("      柔性钢筋直径选择偏小，不满足要求!", False, True, True)
                    gblnOpt = False
                End If
            Case 5
                ' Depth, bar stress and, for type 2, the 40 kN disc limit, as in
                ' WriteForceCalculation.
                WriteZWL_U_D("连墙件采用钢筋预埋杆件与结构部分连接，螺纹钢筋计算如下", True, False)
                WriteZWL_U_D(" (1)钢筋锚固深度     h ≥ N&l&/(πdτ)", True, False)
                WriteZWL_U_D(" (2)钢筋抗拉强度     σ = N&l&/A ≤ f&t&", True, False)
                WriteZWL_U_D("  N&l&/(πdτ) = " & Format(N, "###0.000") & "×1000/(π×" & Format(YmD, "###0.00") & "×" & Format(YmTao, "###0.00") & ") = " & Format(YmTd, "###0.00") & "mm；", True, False)
                WriteZWL_U_D("  钢筋实际锚固深度 h = " & Format(YmH, "###0.00") & "mm；", True, False)
                If YmTd <= YmH Then
                    WriteW("      h ≥ N&l&/(πdτ)，钢筋锚固深度验算满足要求!", True, True, False)
                Else
                    WriteW("      h ＜ N&l&/(πdτ)，钢筋锚固深度验算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                WriteZWL_U_D("  钢筋面积 A = π×" & Format(YmD, "###0.00") & "#2#/4 = " & Format(YmA, "###0.00") & "mm#2#；", True, False)
                WriteZWL_U_D("  σ = " & Format(N, "###0.000") & "×1000/" & Format(YmA, "###0.00") & " = " & Format(YmSigma, "###0.000") & "N/mm#2#；", True, False)
                WriteZWL_U_D("  f&t& = " & Format(DjFt, "###0.000") & "N/mm#2#；", True, False)
                ' The embedded bar stress is compared with DjFt at full value, as in
                ' WriteForceCalculation.
                If YmSigma <= DjFt Then
                    WriteW("      σ≤f&t&，钢筋抗拉强度计算满足要求!", True, True, False)
                Else
                    WriteW("      σ＞f&t&，钢筋抗拉强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                ' Only type 2 gets the disc check, which compares N without γ0.
                If intJlyc = 2 Then
                    WriteZWL_U_D("连墙件轴向力计算值 N&l& = " & Format(N, "###0.000") & "kN", True, False)
                    If N <= 40 Then
                        WriteW("      N&l&≤40kN，节点连接盘抗拉强度计算满足要求!", True, True, False)
                    Else
                        WriteW("      N&l&＞40kN，节点连接盘抗拉强度计算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                End If
            ' An unknown mode writes the message without clearing gblnOpt.
            Case Else
                WriteZWL_U_D("类型选择错误，或数据转换错误，请与开发者联系！", True, False)
        End Select
        ' No path returns False. A CInt conversion error propagates as an exception instead.
        blnLqjSuccess = True
        ' The returned value carries no check result. The outcome is recorded only in gblnOpt and
        ' in the written text.
        Return blnLqjSuccess
    End Function
End Class
