' Turns stored tower-crane calculation results into a formatted calculation report. WriteBook is
' the entry point. It records the configuration path used to locate diagram bitmaps, dispatches on
' the upper-cased name of the passed form to one section writer, and then appends a pass sentence
' while the shared gblnOpt flag is still True. WriteSteady reads each input by its Chinese label
' through Data and prints it with a fixed number format. It then compares both safety factors
' against 1.15 and clears gblnOpt on a failure. WriteGeGou sets the rich-text font before writing
' its design-basis line and handing over to WriteSection.
Imports System.io

Partial Public Class clsTowerOutPut
    Inherits ClsBK

    '为了+G而定义的变量
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Holds strCFG_Path verbatim. File names are appended with no separator, so the path must
    ''' already end with one: cfg\ gives cfg\1.6.0.bmp.
    ''' </summary>
    Dim strBmpPath As String

    Sub New()

    End Sub
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        ' Must be set before dispatch, because the section writers build their bitmap paths from
        ' it.
        strBmpPath = strCFG_Path
        ' clsForm is late-bound, so any object with a Name property is accepted. Matching is
        ' case-insensitive through UCase. An unlisted name writes no section but still reaches the
        ' gblnOpt check below.
        Select Case UCase(clsForm.Name)
            Case "FRMSAVAGEBASE"
                WriteSavageBase()
            Case "FRMPEGBASE_GF"                   '桩基础
                FourPole_GF()
            Case "FRMPEGBASE_STEEL"                   '桩基础
                FourPole_Steel()
            Case "FRMTHREEBASE_GF"             '三桩承台
                ThreeBase_GF()
            Case "FRMBEAMBASE_Z"             '梁式转换
                WriteBeamBase_Z()
            Case "FRMPAJIA"                     '爬架验算
                WritePaJia()
            Case "FRMONEBASE_GF"
                OneBase_GF()
            Case "FRMBEAMBASE"
                WriteBeamBase()
            Case "FRMCLINGCALCU"
                WriteCling()
            Case "FRMSHICLINGCALCU"
                WriteShiCling()
            Case "FRMGEGOU"
                WriteGeGou()
            Case "FRMTOWERSTEADY"
                WriteSteady()
        End Select
        ' The summary line is written only while gblnOpt is True; WriteSteady sets it False when
        ' either safety factor is below 1.15.
        If gblnOpt Then
            WriteW("塔吊计算满足要求！", True, True, True)
        End If
    End Sub

    'strStyle='0--不包括规范名称
    'strStyle='1--包含全称(混凝土 GB50010-2002)(钢 GB50017-2003)(砌体 GB50003-2001)
    Private Sub WriteGuiFan_TD(Optional ByVal Type As Integer = 0)
        ' Type 0 writes nothing, 1 writes both standards as a numbered list, and any other value
        ' writes only the first one without a number.
        Select Case Type
            Case 0
            Case 1
                Me.WriteZWL_U_D("1.《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)", True, False)
                Me.WriteZWL_U_D("2.《塔式起重机设计规范》(GB/T 13752-2017)", True, False)
            Case Else
                Me.WriteZWL_U_D("《塔式起重机混凝土基础工程技术规程》(JGJ/T 187-2019)", True, False)
        End Select
    End Sub

    '塔吊稳定性验四
    Private Sub WriteSteady()
        Me.WriteT1("塔吊稳定性验算(移动导轨式)计算书", False)
        InsertLineStringEx("计算依据:", False)
        InsertLineStringEx("1.《塔式起重机设计规范》GB/T13752-2017", False)
        InsertLineStringEx("2.《建筑结构荷载规范》GB50009-2012", False)
        InsertLineStringEx("3.《建筑安全检查标准》JGJ59-2011", False)
        InsertLineStringEx("4.《建筑施工计算手册》（江正荣 编著)", False)
        InsertLineStringEx("", False)

        InsertLineStringEx("塔吊稳定性验算可分为有荷载时和无荷载时两种状态。", False)
        InsertLineStringEx("", False)

        Dim d As Double = 0
        Dim strTmp As String = ""
        WriteT2("(一)、塔吊有荷载时稳定性验算", False)
        InsertLineStringEx("", False)

        InsertLineStringEx("塔吊有荷载时，计算简图:", False)

        Call Me.WriteSpaceEx(8, False)
        ' Each diagram or formula image is preceded by eight spaces of indent and loaded from
        ' strBmpPath plus a fixed file name.
        PowerBmp.pow_InsertBmpFile(Me.strBmpPath & "1.6.0.bmp", 100, 100, True, False)


        InsertLineStringEx("塔吊有荷载时,稳定安全系数可按下式验算:", False)
        Call Me.WriteSpaceEx(8, False)

        PowerBmp.pow_InsertBmpFile(Me.strBmpPath & "1.6.2.bmp", 100, 100, True, False)

        ' Subscripted symbols are assembled in pieces: the letter, then WriteDownNote with the
        ' index, then the rest of the line. So K followed by note 1 reads as K1.
        InsertStringEx("式中　K", False)
        Call Me.WriteDownNote("1", False)
        InsertLineStringEx("──塔吊有荷载时稳定安全系数，允许稳定安全系数最小取1.15；", False)

        ' Every input is fetched by its Chinese label, converted with c2dbl, then printed with
        ' ####0.00, so 12.5 prints as 12.50.
        d = c2dbl(Data.getdata(Data.FindValue("起重机自重力", "")))
        InsertLineStringEx("      G──起重机自重力(包括配重，压重),G=" & Format(d, "####0.00") & "(kN)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("重心至旋转中心的距离", "")))
        InsertLineStringEx("      c──起重机重心至旋转中心的距离,c=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("重心至支承平面距离", "")))
        InsertStringEx("      h", False)
        Call Me.WriteDownNote("0", False)
        InsertStringEx("──起重机重心至支承平面距离, h", False)
        Call Me.WriteDownNote("0", False)
        InsertLineStringEx("=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("旋转中心至倾覆边缘距离", "")))
        InsertLineStringEx("      b──起重机旋转中心至倾覆边缘的距离,b=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("最大工作荷载", "")))
        InsertLineStringEx("      Q──最大工作荷载,Q=" & Format(d, "####0.00") & "(kN)；", False)

        InsertStringEx("      g──重力加速度(m/s", False)
        Call Me.WriteUpNote("2", False)
        InsertLineStringEx("),取9.81；", False)

        d = c2dbl(Data.getdata(Data.FindValue("起升速度", "")))
        InsertLineStringEx("      v──起升速度,v=" & Format(d, "####0.00") & "(m/s)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("制动时间", "")))
        ' Braking time uses ####0, so a stored 0.6 prints as 1.
        InsertLineStringEx("      t──制动时间,t=" & Format(d, "####0") & "(s)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("旋转中心至悬挂物重心的水平距离", "")))
        InsertLineStringEx("      a──起重机旋转中心至悬挂物重心的水平距离,a=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("作用在起重机上风力", "")))
        InsertStringEx("      W", False)
        Call Me.WriteDownNote("1", False)
        InsertStringEx("──作用在起重机上的风力,W", False)
        Call Me.WriteDownNote("1", False)
        InsertLineStringEx("=" & Format(d, "####0.00") & "(kN)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("作用在荷载上风力", "")))
        InsertStringEx("      W", False)
        Call Me.WriteDownNote("2", False)
        InsertStringEx("──作用在荷载上的风力,W", False)
        Call Me.WriteDownNote("2", False)
        InsertLineStringEx("=" & Format(d, "####0.00") & "(kN)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("W1作用线到倾覆点的垂直距离", "")))
        InsertStringEx("      P", False)
        Call Me.WriteDownNote("1", False)
        InsertStringEx("──自W", False)
        Call Me.WriteDownNote("1", False)
        InsertStringEx("作用线至倾覆点的垂直距离,P", False)
        Call Me.WriteDownNote("1", False)
        InsertLineStringEx("=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("W2作用线到倾覆点的垂直距离", "")))
        InsertStringEx("      P", False)
        Call Me.WriteDownNote("2", False)
        InsertStringEx("──自W", False)
        Call Me.WriteDownNote("2", False)
        InsertStringEx("作用线至倾覆点的垂直距离,P", False)
        Call Me.WriteDownNote("2", False)
        InsertLineStringEx("=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("吊杆端部到支承平面的垂直距离", "")))
        InsertLineStringEx("      h──吊杆端部至支承平面的垂直距离,h=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("起重机的旋转速度", "")))
        ' Rotation speed keeps one decimal, so 2.36 prints as 2.4.
        InsertLineStringEx("      n──起重机的旋转速度,n=" & Format(d, "####0.0") & "(r/min)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("吊杆端部到重物最低位置时的重心距离", "")))
        InsertLineStringEx("      H──吊杆端部到重物最低位置时的重心距离，H＝" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("起重机的倾斜角", "")))
        InsertStringEx("      ", False)

        ' The same symbol is inserted before the description and again before the value, so both
        ' refer to the angle read into d above.
        PowerBmp.InsertLaDing(app.path & "/", 1, False)
        InsertStringEx("──起重机的倾斜角(轨道或道路的坡度)，", False)

        PowerBmp.InsertLaDing(app.path & "/", 1, False)
        InsertLineStringEx("=" & Format(d, "####0.00") & "(度)。", False)

        ' Both safety factors come from this one result string. Field 1 of the comma-separated
        ' text is the loaded case; field 2, read again further down, is the unloaded case.
        strTmp = Data.getdata(Data.FindValue("计算结果", ""))


        InsertStringEx("经过计算得到　K", False)
        Call Me.WriteDownNote("1", False)
        InsertLineStringEx("=" & Format(c2dbl(GetSubStr(strTmp, 1, ",")), "####0.000"), False)

        ' The field is compared as text against 1.15 through implicit conversion. A value of 1.234
        ' passes. A value of 1.100 writes the failure sentence and clears gblnOpt, which
        ' suppresses the final summary in WriteBook.
        If GetSubStr(strTmp, 1, ",") >= 1.15 Then
            WriteW("由于K&1&>=1.15,所以当塔吊有荷载时，稳定安全系数满足要求!", True, True, False)
        Else
            WriteW("由于K&1&<1.15,所以当塔吊有荷载时，稳定安全系数不满足要求!", False, True, True)
            gblnOpt = False
        End If
        InsertLineStringEx("", False)

        WriteT2("(二)、塔吊无荷载时稳定性验算", False)

        InsertLineStringEx("", False)
        InsertLineStringEx("塔吊无荷载时，计算简图:", False)
        Call Me.WriteSpaceEx(8, False)
        PowerBmp.pow_InsertBmpFile(Me.strBmpPath & "1.6.1.bmp", 100, 100, True, False)

        InsertLineStringEx("塔吊无荷载时,稳定安全系数可按下式验算:", False)
        Call Me.WriteSpaceEx(8, False)

        PowerBmp.pow_InsertBmpFile(Me.strBmpPath & "1.6.3.bmp", 100, 100, True, False)

        InsertStringEx("式中　K", False)
        Call Me.WriteDownNote("2", False)
        InsertLineStringEx("──塔吊无荷载时稳定安全系数，允许稳定安全系数最小取1.15；", False)

        ' The unloaded case reads its own inputs under labels ending in 1, separate from the
        ' loaded-case values even where a symbol such as b repeats.
        d = c2dbl(Data.getdata(Data.FindValue("后倾覆点前面塔吊各部分重力1", "")))
        InsertLineStringEx("      G1──后倾覆点前面塔吊各部分的重力,G1=" & Format(d, "####0.00") & "(kN)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("G1到旋转中心的距离1", "")))
        InsertLineStringEx("      c1──G1至旋转中心的距离,c1=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("旋转中心至倾覆边缘距离1", "")))
        InsertLineStringEx("      b──起重机旋转中心至倾覆边缘的距离,b=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("G1至支承平面的距离1", "")))
        InsertLineStringEx("      h1──G1至支承平面的距离,h1=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("使起重机倾覆部分的重力1", "")))
        InsertLineStringEx("      G2──使起重机倾覆部分的重力,G2=" & Format(d, "####0.00") & "(kN)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("G2到旋转中心的距离1", "")))
        InsertLineStringEx("      c2──G2至旋转中心的距离,c2=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("G2至支承平面的距离1", "")))
        InsertLineStringEx("      h2──G2至支承平面的距离,h2=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("作用在起重机上的风力1", "")))
        InsertLineStringEx("      W3──作用有起重机上的风力,W3=" & Format(d, "####0.00") & "(kN)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("W3至倾覆点距离1", "")))
        InsertLineStringEx("      P3──W3至倾覆点的距离,P3=" & Format(d, "####0.00") & "(m)；", False)

        d = c2dbl(Data.getdata(Data.FindValue("起重机的倾斜角1", "")))
        InsertStringEx("      ", False)

        PowerBmp.InsertLaDing(app.path & "/", 1, False)

        InsertStringEx("──起重机的倾斜角(轨道或道路的坡度)，", False)

        PowerBmp.InsertLaDing(app.path & "/", 1, False)
        InsertLineStringEx("=" & Format(d, "####0.00") & "(度)。", False)

        ' The string is read again rather than reusing strTmp; its second comma-separated field is
        ' K2.
        strTmp = Data.getdata(Data.FindValue("计算结果", ""))

        InsertStringEx("经过计算得到　K", False)
        Call Me.WriteDownNote("2", False)
        InsertLineStringEx("=" & Format(c2dbl(GetSubStr(strTmp, 2, ",")), "####0.000"), False)

        ' Same 1.15 limit as the loaded case. A value such as 1.05 fails here even if K1 passed,
        ' and gblnOpt stays False.
        If GetSubStr(strTmp, 2, ",") >= 1.15 Then
            WriteW("由于K&2&>=1.15,所以当塔吊无荷载时，稳定安全系数满足要求!", True, True, False)
        Else
            WriteW("由于K&2&<1.15,所以当塔吊无荷载时，稳定安全系数不满足要求!", False, True, True)
            gblnOpt = False
        End If
    End Sub

    '格构柱受力验算
    Private Sub WriteGeGou()
        WriteTitle("格构柱稳定性的计算", False)
        InsertLineStringEx("", False)
        ' Font settings on the selection of the form's rich-text box apply to the text inserted
        ' after them, so the basis line is written in 12-point blue.
        With frmTestMyControl.MyRechTxt1
            .SelFontSize = 12
            .SelColor = RGB(0, 0, 255)
        End With
        Call WriteSpaceEx(8, False)
        InsertLineStringEx("依据《钢结构设计标准》(GB50017-2017)。", False)
        ' Nothing in this method changes gblnOpt, so a geogrid-column report never blocks the pass
        ' sentence in WriteBook.
        Call WriteSection()
    End Sub


End Class
