''' <summary>
''' Builds a column formwork calculation report in the shared rich-text control
''' frmTestMyControl.MyRechTxt1 by replaying values stored in a sequential data file in the working
''' folder. WriteJiSuanShu picks the variant with or without tie bolts. Each variant opens the file
''' once and passes its handle through the section writers in a fixed order. Every writer consumes
''' exactly its own records with Input, so the call order must match the record order in the file.
''' WriteBasicValue sets the load factors and nConcretePress that later sections read, and several
''' sections hand the same handle to an AppSlabJH instance to finish their records. Checks written
''' here clear the shared flag gblnOpt when they fail, and that flag decides whether the closing
''' summary line appears.
''' </summary>
Public Class AppColuZH
    Inherits ClsBK
    ''' <summary>
    ''' Used for every picture inserted into the report, and in WriteLoad for the symbol written
    ''' ahead of the subscript c.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    ''' <summary>
    ''' Receives the open file number from several sections and writes the rest of that section from
    ''' the same file, so it advances the shared read position.
    ''' </summary>
    Private ComMB_Fun As New AppSlabJH

    ''' <summary>
    ''' blnPole True writes the report with tie-bolt sections; False writes the version without tie
    ''' bolts, which ends with the hoop end-joint check instead. gblnOpt is only cleared in this
    ''' file, never set, so its value on entry comes from the caller, and the summary line appears
    ''' only if it is still True after all sections.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String, Optional ByVal blnPole As Boolean = True)
        Select Case blnPole
            Case True
                JSS_Condition(strPath, strWork)
            Case False
                JSS_NCondition(strPath, strWork)
        End Select
        If gblnOpt Then
            WriteW("大断面柱模板支撑计算满足要求！", True, True, True)
        End If

        ' Both helper fields are Nothing from here on; every section writer that uses them has
        ' already run inside the calls above.
        PowerBmp = Nothing
        ComMB_Fun = Nothing

    End Sub

    ''' <summary>
    ''' Delegates to the detail writer; the With block adds nothing to the call.
    ''' </summary>
    Private Sub JSS_Condition(ByVal strPath As String, ByVal strWork As String)

        With frmTestMyControl.MyRechTxt1
            WriteJssConditionDetail(strPath, strWork)
        End With
    End Sub

    Private Sub JSS_NCondition(ByVal strPath As String, ByVal strWork As String)

        With frmTestMyControl.MyRechTxt1
            WriteJssNConditionDetail(strPath, strWork)
        End With
    End Sub


    ''' <summary>
    ''' The data file name is appended directly to strWork with no separator, so strWork must
    ''' already end with one for FileOpen to find the file. The section calls below must stay in
    ''' this order: WriteBasicValue sets nConcretePress and the load factors that the later sections
    ''' use, and each section reads the next block of records.
    ''' </summary>
    Private Sub WriteJssConditionDetail(ByVal strPath As String, ByVal strWork As String)
        Dim FileNumRead As Integer
        Dim strFile As String
        strFile = strWork + "CAL_XXXX.DAT"

        FileNumRead = FreeFile()
        FileOpen(FileNumRead, strFile, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1
            WriteT1("柱模板支撑计算书", False)
            SetDefault(False)

            ' 1、基本数据

            SetHead_2(False)
            .InsertLineString("一、柱模板基本参数", False)
            SetDefault(False)
            WriteBasicValue(FileNumRead, strWork, strPath)
            '计算荷载
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("二、柱模板荷载标准值计算", False)
            SetDefault(False)
            ' nConcretePress was set by WriteBasicValue just above; calling WriteLoad before it
            ' would pass the field's earlier value.
            WriteLoad(FileNumRead, strPath, nConcretePress)

            '面板的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("三、柱模板面板的计算", False)
            SetDefault(False)
            WriteMianWood(FileNumRead, strWork, strPath)

            '竖楞的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("四、竖楞的计算", False)
            SetDefault(False)
            WriteDianWood(FileNumRead, strWork, strPath)

            '柱箍的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("五、B方向柱箍的计算", False)
            SetDefault(False)
            WriteZhuGuB(FileNumRead, strWork, strPath)

            '对拉螺栓的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("六、B方向对拉螺栓的计算", False)
            SetDefault(False)
            ' With bln left at its default True, the tie-bolt section prints its details and its
            ' verdict can clear gblnOpt.
            WriteCQKB(FileNumRead, strWork, strPath)

            '柱箍的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("七、H方向柱箍的计算", False)
            SetDefault(False)
            WriteZhuGuH(FileNumRead, strWork, strPath)

            '对拉螺栓的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("八、H方向对拉螺栓的计算", False)
            SetDefault(False)
            WriteCQKH(FileNumRead, strWork, strPath)
            .InsertLineString("", False)
        End With

        FileClose(FileNumRead)
    End Sub
    ''' <summary>
    ''' Reads the same data file layout as WriteJssConditionDetail, but prints the tie-bolt records
    ''' silently and adds the end-joint check as a seventh section.
    ''' </summary>
    Private Sub WriteJssNConditionDetail(ByVal strPath As String, ByVal strWork As String)
        Dim FileNumRead As Integer
        Dim strFile As String
        strFile = strWork + "CAL_XXXX.DAT"

        FileNumRead = FreeFile()
        FileOpen(FileNumRead, strFile, OpenMode.Input)

        With frmTestMyControl.MyRechTxt1
            WriteT1("柱模板支撑计算书(无对拉螺栓)", False)
            SetDefault(False)

            ' 1、基本数据

            SetHead_2(False)
            .InsertLineString("一、柱模板基本参数", False)
            SetDefault(False)
            WriteBasicValue(FileNumRead, strWork, strPath)
            '计算荷载
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("二、柱模板荷载标准值计算", False)
            SetDefault(False)
            WriteLoad(FileNumRead, strPath, nConcretePress)

            '面板的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("三、柱模板面板的计算", False)
            SetDefault(False)
            WriteMianWood(FileNumRead, strWork, strPath)

            '竖楞的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("四、竖楞的计算", False)
            SetDefault(False)
            WriteDianWood(FileNumRead, strWork, strPath)

            '柱箍的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("五、B方向柱箍的计算", False)
            SetDefault(False)
            WriteZhuGuB(FileNumRead, strWork, strPath)
            ' bln False still consumes the B-direction tie-bolt records, keeping the read position
            ' aligned for WriteZhuGuH, but prints nothing and leaves gblnOpt unchanged.
            WriteCQKB(FileNumRead, strWork, strPath, False)
            '柱箍的计算
            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("六、H方向柱箍的计算", False)
            SetDefault(False)
            WriteZhuGuH(FileNumRead, strWork, strPath)
            ' Same silent read for the H direction, so the file is positioned correctly for the
            ' joint check.
            WriteCQKH(FileNumRead, strWork, strPath, False)


            .InsertLineString("", False)
            SetHead_2(False)
            .InsertLineString("七、柱箍端部节点验算", False)
            SetDefault(False)
            ' The joint check reads its inputs from settings and from m_fJointX and m_fJointY,
            ' which this file doesn't set; the file number is passed but not read there.
            WriteZhuGuJoint(FileNumRead, strWork, strPath)
            .InsertLineString("", False)
        End With

        FileClose(FileNumRead)
    End Sub
    '柱箍端部节点验算
    Private Sub WriteZhuGuJoint(nFileNum As Integer, strWork As String, strPath As String)
        ' Values here come from named settings through FindValue and getdata, not from the data
        ' file. Val turns a missing or non-numeric setting into 0.
        Dim Area As Single, Forced As Single, Reduce As Single, BuckleType As Integer, BoltNum As Integer
        Dim BoltDiameter As Single, BoltForced As Single, Linshi As String, JointX As Single, JointY As Single, Nmax As Single
        Dim Shearx As Single, Sheary As Single, PivotForced As Single
        Linshi = ""

        BuckleType = CInt(Val(getdata(FindValue("柱箍连接方式", ""))))
        BoltNum = CInt(Val(getdata(FindValue("扣件选择", ""))))
        Reduce = CSng(Val(getdata(FindValue("扣件抗滑移折减系数", ""))))
        BoltDiameter = CSng(Val(getdata(FindValue("螺栓直径", ""))))
        BoltForced = CSng(Val(getdata(FindValue("抗剪强度", ""))))
        Shearx = CSng(Val(getdata(FindValue("轴销抗剪截面长", ""))))
        Sheary = CSng(Val(getdata(FindValue("轴销抗剪截面宽", ""))))
        PivotForced = CSng(Val(getdata(FindValue("轴销抗剪强度", ""))))
        JointX = m_fJointX
        JointY = m_fJointY
        ' N is the larger of the two end-joint forces in kN. For example, 4.20 and 5.00 give N =
        ' 5.00.
        Nmax = CSng(Max(JointX, JointY))
        With frmTestMyControl.MyRechTxt1
            ' BuckleType 0 selects a fastener check, 1 a bolt shear check, and any other value a
            ' pin shear check.
            Select Case BuckleType
                Case 0 '扣件
                    WriteZWL_U_D("柱箍连接方式采用扣件连接", True, False)
                    ' A fastener choice of 0 means a single fastener with 8.0 kN times the
                    ' reduction factor; any other value means a double fastener with 12.0 kN. For
                    ' example, a factor of 0.80 gives 6.40 kN single or 9.60 kN double.
                    If BoltNum = 0 Then
                        WriteZWL_U_D("扣件选用单扣件", True, False)
                        Forced = Reduce * 8
                        WriteZWL_U_D("扣件抗滑力为 F = " & Format(Reduce, "###0.00") & "×8.0 = " & Format(Forced, "###0.00") & "kN", True, False)
                    Else
                        WriteZWL_U_D("扣件选用双扣件", True, False)
                        Forced = Reduce * 12
                        WriteZWL_U_D("扣件抗滑力为 F = " & Format(Reduce, "###0.00") & "×12.0 = " & Format(Forced, "###0.00") & "kN", True, False)
                    End If
                    WriteZWL_U_D("柱箍端部连接点处受力 N = max(N&B&,N&H&)=max(" & Format(JointX, "###0.00") & "," & Format(JointY, "###0.00") & ")=" & Format(Nmax, "###0.00") & "kN", True, False)
                    ' The comparison is strict, so N equal to F is reported as failing and clears
                    ' gblnOpt.
                    If Nmax < Forced Then
                        WriteW("N < F,扣件抗滑力验算满足要求!", True, True, False)
                    Else
                        WriteW("N > F,扣件抗滑力验算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                Case 1
                    ' The bolt area uses 3.14 for π. For example, d = 12 mm gives 3.14×144/4 =
                    ' 113.04 mm², and N = 5.00 kN gives τ = 5000/113.04 ≈ 44.23 N/mm².
                    Area = CSng(3.14 * BoltDiameter * BoltDiameter / 4)
                    ' N is in kN and the area in mm², so the factor 1000 gives N/mm². A diameter
                    ' of 0 makes the Single division infinite, or NaN when N is also 0, so the
                    ' check below fails.
                    Forced = (Nmax * 1000) / Area
                    WriteZWL_U_D("柱箍连接方式采用螺栓连接", True, False)
                    WriteZWL_U_D("柱箍端部连接点处受力 N = max(N&B&,N&H&)=max(" & Format(JointX, "###0.00") & "," & Format(JointY, "###0.00") & ")=" & Format(Nmax, "###0.00") & "kN", True, False)
                    WriteZWL_U_D("螺栓抗剪强度设计值  f&vb& = " & Format(BoltForced, "###0.00") & "N/mm#2#", True, False)
                    WriteZWL_U_D("螺栓直径为" & Format(BoltDiameter, "###0.00") & "mm", True, False)
                    WriteZWL_U_D("螺栓抗剪承载力验算:", True, False)
                    WriteZWL_U_D("      A = πd#2#/4 = 3.14×" & Format(BoltDiameter, "###0.00") & "#2#/4 = " & Format(Area, "###0.00") & "mm#2#", True, False)
                    WriteZWL_U_D("      τ = N/A = " & Format(Nmax, "###0.00") & "×1000/" & Format(Area, "###0.00") & "=" & Format(Forced, "###0.00") & "N/mm#2#", True, False)
                    ' Strict again: τ equal to the design strength is reported as not met.
                    If Forced < BoltForced Then
                        WriteW("τ<f&vb&,螺栓抗剪承载力验算满足要求!", True, True, False)
                    Else
                        WriteW("τ>f&vb&,螺栓抗剪承载力验算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                Case Else
                    ' The pin's shear area is length times width. For example, 10 mm × 20 mm = 200
                    ' mm², and N = 5.00 kN gives τ = 25.00 N/mm².
                    Area = CSng(Shearx * Sheary)
                    Forced = (Nmax * 1000) / Area
                    WriteZWL_U_D("柱箍连接方式采用轴销连接", True, False)
                    WriteZWL_U_D("柱箍端部连接点处受力 N = max(N&B&,N&H&)=max(" & Format(JointX, "###0.00") & "," & Format(JointY, "###0.00") & ")=" & Format(Nmax, "###0.00") & "kN", True, False)
                    WriteZWL_U_D("轴销抗剪强度设计值 f&vb& = " & Format(PivotForced, "###0.00") & "N/mm#2#", True, False)
                    WriteZWL_U_D("轴销在抗剪面上的最小截面尺寸:长为" & Format(Shearx, "###0.00") & "mm，宽为" & Format(Sheary, "###0.00") & "mm", True, False)
                    WriteZWL_U_D("轴销抗剪承载力验算:", True, False)
                    WriteZWL_U_D("      A = " & Format(Shearx, "###0.00") & "×" & Format(Sheary, "###0.00") & "=" & Format(Area, "###0.00") & "mm#2#", True, False)
                    WriteZWL_U_D("      τ = N/A = " & Format(Nmax, "###0.00") & "×1000/" & Format(Area, "###0.00") & "=" & Format(Forced, "###0.00") & "N/mm#2#", True, False)
                    If Forced < PivotForced Then
                        WriteW("τ<f&vb&,轴销抗剪承载力验算满足要求!", True, True, False)
                    Else
                        WriteW("τ>f&vb&,轴销抗剪承载力验算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
            End Select
        End With

    End Sub
    ''' <summary>
    ''' Set by WriteBasicValue to 1 or 2 and passed to WriteLoad to choose between the vibrating and
    ''' the dumping wording.
    ''' </summary>
    Private nConcretePress As Integer
    ''' <summary>
    ''' Dead and live load factors read from settings in WriteBasicValue and printed in the q, Q and
    ''' P formulas of the later sections.
    ''' </summary>
    Private fDeadL_XiShu As Single, fLiveL_XiShu As Single
    ''' <summary>
    ''' Index 1 selects the vibrating wording; any other value selects dumping. Records are read in
    ''' this order: a leading text record that is discarded, the concrete density, setting time,
    ''' temperature, pour rate, height, admixture factor, slump factor β, F1, F2, and finally the
    ''' vibrating or dumping load.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String, Optional ByVal Index As Integer = 1)
        Dim F1 As Single, F2 As Single, InputValue As Single
        Dim strTemp As String = ""
        Dim strWord As String

        If Index = 1 Then
            strWord = "振捣"
        Else
            strWord = "倾倒"
        End If

        ' Consumes the section's leading text record only to advance the reader.
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("强度验算要考虑新浇混凝土侧压力和" & strWord & "混凝土时产生的荷载设计值；挠度验算只考虑新浇混凝土侧压力产生荷载标准值。", False)
            .InsertLineString("", False)
            .InsertString("当浇筑速度大于10m/h或坍落度大于180mm时，新浇混凝土侧压力按公式2计算；其他情况按两个公式计算，取较小值:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WLOAD.BMP", 100, 100, True, False)
            SetDefault(False)
            Input(nFileNum, InputValue) '混凝土的重力密度γC(kN/m3)
            .InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("c", False)
            .InsertString("—— 混凝土的重力密度，取", False)
            .InsertString(Format(InputValue, "###0.000") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, InputValue) '新浇混凝土的初凝时间
            .InsertString("　　　t —— 新浇混凝土的初凝时间，为0时(表示无资料)取200/(T+15)，取", False)
            .InsertString(Format(InputValue, "###0.000") & "h；", False)
            .InsertLineString("", False)
            Input(nFileNum, InputValue) '混凝土的入模温度
            .InsertString("      T —— 混凝土的入模温度，取", False)
            .InsertString(Format(InputValue, "###0.000") & "℃；", False)
            .InsertLineString("", False)
            Input(nFileNum, InputValue) '混凝土的浇筑速度
            .InsertString("      V —— 混凝土的浇筑速度，取", False)
            .InsertString(Format(InputValue, "###0.000") & "m/h；", False)
            .InsertLineString("", False)
            Input(nFileNum, InputValue) '混凝土侧压力计算位置处至新浇混凝土顶面总高度
            .InsertString("      H —— 混凝土侧压力计算位置处至新浇混凝土顶面总高度，取", False)
            .InsertString(Format(InputValue, "###0.000") & "m；", False)
            .InsertLineString("", False)
            ' The admixture factor is read only to advance the file; the next Input overwrites it
            ' before anything is printed.
            Input(nFileNum, InputValue) '外加剂影响修正系数
            Input(nFileNum, InputValue) '混凝土坍落度影响修正系数
            WriteZW_U_D("     β—— 混凝土坍落度影响修正系数，取", False, False)
            .InsertString(Format(InputValue, "###0.000") & "。", False)
            .InsertLineString("", False)

            ' F1 is printed as read. F2 is the value the calculation adopts, and the importance
            ' factor is shown split out of it below.
            Input(nFileNum, F1)
            Input(nFileNum, F2)
            WriteZWL_U_D("根据公式计算的新浇混凝土侧压力标准值 F1=" & Format(F1, "###0.000") & "kN/m#2#", True, False)
            ' F2 from the file already includes the importance factor, so dividing shows the base
            ' value. For example, with a factor of 1.1 and F2 = 44.000 the line prints 40.000, and
            ' the next lines print 1.10×40.000=44.000.
            ' A factor of zero or less, or above 10, is replaced by 1, and the shared setting
            ' itself is changed.
            If gfImp_XiShu <= 0 Or gfImp_XiShu > 10 Then gfImp_XiShu = 1
            WriteZWL_U_D("实际计算选用的新浇混凝土侧压力标准值 F1=" & Format(F2 / gfImp_XiShu, "###0.000") & "kN/m#2#", True, False)
            WriteZWL_U_D("考虑结构的重要性系数" & Format(gfImp_XiShu, "###0.00") & "，实际计算中采用新浇混凝土侧压力标准值:", True, False)
            WriteZWL_U_D("    F1=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(F2 / gfImp_XiShu, "###0.000") & "=" & Format(F2, "###0.000") & "kN/m#2#", True, False)

            ' The vibrating or dumping load is read with the factor already included and printed
            ' the same way as F2. For example, with a factor of 1.10 and a stored 2.200, the line
            ' reads 1.10×2.000=2.200.
            Input(nFileNum, InputValue)
            .InsertLineString("考虑结构的重要性系数" & Format(gfImp_XiShu, "###0.00") & "，" & strWord & "混凝土时产生的荷载标准值:", False)
            .InsertString("    F2=" & Format(gfImp_XiShu, "###0.00") & "×", False)
            .InsertString(Format(InputValue / gfImp_XiShu, "###0.000") & "=", False)
            .InsertString(Format(InputValue, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)


        End With

    End Sub
    ''' <summary>
    ''' Writes iSpace spaces, then the text, then ends the line.
    ''' </summary>
    Private Sub WriteLineString(ByVal iSpace As Integer, ByVal strLine As String)
        With frmTestMyControl.MyRechTxt1
            WriteSpace(iSpace, False)
            .InsertString(strLine, False)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Reads the first block of records: a text record, a number, B and its bolt count, H and its
    ''' bolt count, the height L, the hoop spacing d, the hoop type text and a flag followed by its
    ''' section records. It then reads panel thickness, shear, bending and modulus, and the timber
    ''' shear, bending and modulus. It also sets the shared load factors and nConcretePress for the
    ''' later sections.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim HoldLinLength As Single, HoldColumLength As Single, SlabHeight As Single, BoltsNum As Long, Archorage As Long, HWoodFangshuNum As Long
        Dim LinshiString As String = ""
        Dim MianTB_HD As Single, Y_GB As Single, F_XZ As Single, E_XZ As Single
        Dim F_ZW As Single, F_ZY As Single, E_ZY As Single
        Input(nFileNum, LinshiString)
        ' The number read into fLiveL_XiShu only advances the file; the settings value two lines
        ' down replaces it.
        Input(nFileNum, fLiveL_XiShu)
        fDeadL_XiShu = CSng(Val(getdata(FindValue("大柱模板面板静荷载分项系数", ""))))
        fLiveL_XiShu = CSng(Val(getdata(FindValue("大柱模板面板活荷载分项系数", ""))))

        With frmTestMyControl.MyRechTxt1
            '1、柱模板基本参数
            Input(nFileNum, HoldLinLength) '柱模板的截面宽度
            Input(nFileNum, Archorage)
            .InsertString("柱模板的截面宽度 B=" & Format(HoldLinLength, "###0") & "mm，", False)
            ' A tie-bolt count of 0 or less omits the count from the line; the record is still
            ' consumed.
            If Archorage > 0 Then
                .InsertString("B方向对拉螺栓" & Format(Archorage, "#0") & "道，", False)
            End If
            .InsertLineString("", False)
            Input(nFileNum, HoldColumLength) '柱模板的截面高度
            Input(nFileNum, Archorage)
            .InsertString("柱模板的截面高度 H=" & Format(HoldColumLength, "###0") & "mm，", False)
            If Archorage > 0 Then
                .InsertString("H方向对拉螺栓" & Format(Archorage, "#0") & "道，", False)
            End If
            .InsertLineString("", False)
            ' nConcretePress becomes 2 when the larger of B and H exceeds 300 mm, otherwise 1. For
            ' example, B = 400 and H = 600 give 2 (dumping wording), and B = 300 and H = 250 give
            ' 1 (vibrating wording). MianTB_HD is reused below for the panel thickness.
            MianTB_HD = Max(HoldLinLength, HoldColumLength)
            nConcretePress = 1
            If MianTB_HD > 300 Then
                nConcretePress = 2
            End If

            ' SlabHeight first holds the height L and is then overwritten with the hoop spacing d;
            ' each is printed before the next read.
            Input(nFileNum, SlabHeight) '柱模板的计算高度 (清水模板高或计算长度)

            WriteLineString(8, "柱模板的计算高度 L = " & Format(SlabHeight, "###0") & "mm，")
            Input(nFileNum, SlabHeight) '柱箍间距(水平档距)(立档档距)
            WriteLineString(8, "柱箍间距计算跨度 d = " & Format(SlabHeight, "###0") & "mm。")
            Input(nFileNum, LinshiString) '柱箍的类型
            .InsertString("柱箍采用" & LinshiString & "。", False)
            .InsertLineString("", False)

            ' A flag of 0 is followed by a single text record; any other value is followed by the
            ' rib section text and the B and H rib counts. The file must match whichever branch is
            ' taken.
            Input(nFileNum, Archorage)
            If Archorage = 0 Then '手输入值
                Input(nFileNum, LinshiString)
                .InsertString("面板计算采用" & LinshiString & "截面参数。", False)
                .InsertLineString("", False)
            Else
                Input(nFileNum, LinshiString)
                .InsertString("柱模板竖楞截面选择为：" & LinshiString & "，", False)
                .InsertLineString("", False)
                Input(nFileNum, BoltsNum) 'B方向竖楞根数
                Input(nFileNum, HWoodFangshuNum) 'H方向竖楞根数
                .InsertString("B方向竖楞" & Format(BoltsNum, "###0") & "根，", False)
                .InsertString("H方向竖楞" & Format(HWoodFangshuNum, "###0") & "根。", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, MianTB_HD)
            Input(nFileNum, Y_GB)
            Input(nFileNum, F_XZ)
            Input(nFileNum, E_XZ)
            .InsertString("面板厚度" & Format(MianTB_HD, "###0.00") & "mm，剪切强度", False)
            .InsertString(Format(Y_GB, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(F_XZ, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(E_XZ, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            Input(nFileNum, F_ZW)
            Input(nFileNum, F_ZY)
            Input(nFileNum, E_ZY)
            .InsertString("木方剪切强度", False)
            .InsertString(Format(F_ZW, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(F_ZY, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(E_ZY, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            WriteSpace(16, False)

            ' Unlike the data file path, a separator is added here before the picture name.
            PowerBmp.Pow_InsertBmpFile(strWork & "\CAL_COL0_2018.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(30, False)
            .InsertString("柱模板支撑计算简图", False)
            .InsertLineString("", False)

        End With

    End Sub
    ''' <summary>
    ''' Reads a leading text record and a rib flag. A flag of 0 prints that there are no ribs and
    ''' reads nothing more, so the file must then hold no rib records for this section. Otherwise it
    ''' reads the width, span, factor, fQ and q, prints the load formula, and passes the handle on
    ''' for the rest of the section.
    ''' </summary>
    Private Sub WriteDianWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim SWoodLengthB As Single, NailH_Lying As Single, q_XiShu As Single
        Dim LinshiString As String = ""
        Dim nSanYaoCun As Long
        Dim fQ As Single

        Input(nFileNum, LinshiString)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nSanYaoCun) '判断是否有直接受力的竖楞
            '竖楞的计算
            If nSanYaoCun = 0 Then
                .InsertString("无竖楞！", False)
                .InsertLineString("", False)
            Else
                '计算受力的竖楞
                .InsertString("竖楞直接承受模板传递的荷载，应该按照均布荷载下的三跨连续梁计算，计算如下", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "\Cal_XXX1.WMF", 100, 100, True, False)
                SetDefault(False)
                WriteSpace(30, False)
                .InsertString("竖楞计算简图", False)
                .InsertLineString("", False)
                ' SWoodLengthB first holds the width printed on this line, then is overwritten
                ' with the span used in the formula.
                Input(nFileNum, SWoodLengthB)
                .InsertString("竖楞的计算宽度取 BH 两方向最大间距" & Format(SWoodLengthB, "###0.000"), False)
                .InsertString("m。", False)
                .InsertLineString("", False)
                Input(nFileNum, SWoodLengthB) '计算跨度
                Input(nFileNum, q_XiShu) '混凝土侧压力和倾倒混凝土时产生的荷载折减系数
                Input(nFileNum, fQ)
                Input(nFileNum, NailH_Lying)
                ' The total q is taken from the file, not computed here. For example, factors 1.20
                ' and 1.40 with 40.000, 2.000 and span 0.300 denote 1.2×40×0.3 + 1.4×2×0.3 =
                ' 15.240 kN/m.
                .InsertString("荷载计算值 q = " & Format(fDeadL_XiShu, "###0.00") & "×" & Format(q_XiShu, "###0.000"), False)
                .InsertString("×" & Format(SWoodLengthB, "###0.000") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(fQ, "###0.000"), False)
                .InsertString("×" & Format(SWoodLengthB, "###0.000"), False)
                .InsertString("=" & Format(NailH_Lying, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)
            End If
        End With

    End Sub
    ''' <summary>
    ''' Reads a leading text record and a load-type flag. A flag of 0 is followed by four
    ''' uniform-load records (Q); any other value is followed by five concentrated-load records (P),
    ''' with an extra spacing value. A hoop type code then selects which block the helper writes.
    ''' </summary>
    Private Sub WriteZhuGuB(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim LinshiString As String = ""
        Dim nType As Long, nType2 As Long
        Dim fJiaZhu As Single
        Dim fQ As Single, fQ_YCi As Single, fHq As Single
        Dim fHq2 As Single

        Input(nFileNum, LinshiString)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nType2)
            If nType2 = 0 Then
                .InsertString("面板木方传递到柱箍的均布荷载 Q：", False)
                .InsertLineString("", False)
                Input(nFileNum, fQ_YCi) '永久作用
                Input(nFileNum, fJiaZhu) '可变作用
                Input(nFileNum, fQ) '均布作用值
                Input(nFileNum, fHq) '计算跨度
                WriteSpace(16, False)
                ' The result is read from the file. For example, (1.20×40.00+1.40×2.00)×0.30 =
                ' 50.80×0.30 = 15.24 kN/m.
                .InsertString("Q = (" & Format(fDeadL_XiShu, "###0.00") & "×" & Format(fQ_YCi, "###0.00") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(fJiaZhu, "###0.00") & ")×", False)
                .InsertString(Format(fQ, "###0.00") & "=", False)
                .InsertString(Format(fHq, "###0.00") & "kN/m", False)
                .InsertLineString("", False)
            Else
                .InsertString("竖楞传递到柱箍的集中荷载 P：", False)
                .InsertLineString("", False)
                Input(nFileNum, fQ_YCi) '永久作用
                Input(nFileNum, fJiaZhu) '可变作用
                Input(nFileNum, fQ) '集中作用值
                Input(nFileNum, fHq2) '进深间距(mm)
                Input(nFileNum, fHq) '计算跨度
                WriteSpace(16, False)
                ' For example, (1.20×40.00+1.40×2.00)×0.300×0.450 = 15.24×0.45 = 6.86 kN; the
                ' printed total is the stored value.
                .InsertString("P = (" & Format(fDeadL_XiShu, "###0.00") & "×" & Format(fQ_YCi, "###0.00") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(fJiaZhu, "###0.00") & ")×", False)
                .InsertString(Format(fQ, "###0.000") & " × ", False)
                .InsertString(Format(fHq2, "###0.000") & " = ", False)
                .InsertString(Format(fHq, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End If

            Input(nFileNum, nType)
            ' Hoop types 2 and 6 go to one helper block (22); every other type goes to another
            ' (20).
            If nType = 2 Or nType = 6 Then
                ComMB_Fun.WriteBookFunction(22, nFileNum, strWork, strPath, 1, False)
            Else
                ComMB_Fun.WriteBookFunction(20, nFileNum, strWork, strPath, 1, False)
            End If

        End With

    End Sub
    ''' <summary>
    ''' Reads the same layout as WriteZhuGuB except that no leading text record is read first, so
    ''' the H section starts directly with the load-type flag. Hoop types 2 and 6 select helper
    ''' block 23, and any other type selects 21.
    ''' </summary>
    Private Sub WriteZhuGuH(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim LinshiString As String = ""
        Dim nType As Long, nType2 As Long
        Dim fJiaZhu As Single
        Dim fQ As Single, fQ_YCi As Single, fHq As Single
        Dim fHq2 As Single

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nType2)
            If nType2 = 0 Then
                .InsertString("面板木方传递到柱箍的均布荷载 Q：", False)
                .InsertLineString("", False)
                Input(nFileNum, fQ_YCi) '永久作用
                Input(nFileNum, fJiaZhu) '可变作用
                Input(nFileNum, fQ) '均布作用值
                Input(nFileNum, fHq) '计算跨度
                WriteSpace(16, False)
                .InsertString("Q = (" & Format(fDeadL_XiShu, "###0.00") & "×" & Format(fQ_YCi, "###0.00") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(fJiaZhu, "###0.00") & ")×", False)
                .InsertString(Format(fQ, "###0.00") & "=", False)
                .InsertString(Format(fHq, "###0.00") & "kN/m", False)
                .InsertLineString("", False)
            Else
                .InsertString("竖楞传递到柱箍的集中荷载 P：", False)
                .InsertLineString("", False)
                Input(nFileNum, fQ_YCi) '永久作用
                Input(nFileNum, fJiaZhu) '可变作用
                Input(nFileNum, fQ) '集中作用值
                Input(nFileNum, fHq2) '进深间距(mm)
                Input(nFileNum, fHq) '计算跨度
                WriteSpace(16, False)
                .InsertString("P = (" & Format(fDeadL_XiShu, "###0.00") & "×" & Format(fQ_YCi, "###0.00") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(fJiaZhu, "###0.00") & ")×", False)
                .InsertString(Format(fQ, "###0.000") & " × ", False)
                .InsertString(Format(fHq2, "###0.000") & " = ", False)
                .InsertString(Format(fHq, "###0.00") & "kN", False)
                .InsertLineString("", False)
            End If
            Input(nFileNum, nType)
            If nType = 2 Or nType = 6 Then
                ComMB_Fun.WriteBookFunction(23, nFileNum, strWork, strPath, 1, False)
            Else
                ComMB_Fun.WriteBookFunction(21, nFileNum, strWork, strPath, 1, False)
            End If
        End With

    End Sub
    ''' <summary>
    ''' A flag of 0 means no B-direction tie bolts and nothing more is read. Otherwise six records
    ''' follow: diameter, effective diameter, area, allowed tension, actual tension and a verdict
    ''' flag. bln False reads all of them but prints nothing and leaves gblnOpt alone.
    ''' </summary>
    Private Sub WriteCQKB(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String, Optional ByVal bln As Boolean = True)
        Dim X_Slab As Single, Y_SLAB As Single, NailH_Lying As Single, fAreaBolt As Single
        Dim StmFoodDW As Single, nCalType As Long, LinshiString As String = ""
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nCalType) '是否计算对拉螺栓
            If nCalType = 0 Then
                If bln Then
                    .InsertString("B方向没有设置对拉螺拴！", False)
                    .InsertLineString("", False)
                End If
            Else
                Input(nFileNum, X_Slab) '螺栓直径
                Input(nFileNum, Y_SLAB) '螺栓有效直径
                Input(nFileNum, NailH_Lying) '对拉螺栓的有效面积
                Input(nFileNum, fAreaBolt) '对拉螺栓的最大容许拉力值
                Input(nFileNum, StmFoodDW) '柱箍连接螺栓所受的最大拉力
                ' nCalType is reused for the verdict. Only 1 counts as passing; any other value
                ' fails. The verdict comes from the file, and N is not compared with [N] here.
                Input(nFileNum, nCalType) '对拉螺栓强度是否满足
                If bln Then
                    .InsertLineString("", False)
                    .InsertString("计算公式:", False)
                    .InsertLineString("", False)
                    .InsertString("              N < [N] = fA", False)
                    .InsertLineString("", False)
                    .InsertString("其中 N —— 对拉螺栓所受的拉力；", False)
                    .InsertLineString("", False)
                    .InsertString("　　 A —— 对拉螺栓有效面积 (mm", False)
                    WriteUpNote("2", False)
                    .InsertString(")；", False)
                    .InsertLineString("", False)
                    ' The strength 170 N/mm² is fixed text; [N] itself is read from the file. For
                    ' example, A = 76.000 mm² would give 170×76 = 12920 N, or 12.920 kN.
                    .InsertString("　　 f —— 对拉螺栓的抗拉强度设计值，取170N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓的直径(mm):  " & Format(X_Slab, "###0"), False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓有效直径(mm):  " & Format(Y_SLAB, "###0"), False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓有效面积(mm", False)
                    WriteUpNote("2", False)
                    .InsertString("): A = " & Format(NailH_Lying, "###0.000"), False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓最大容许拉力值(kN): [N] = " & Format(fAreaBolt, "###0.000"), False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓所受的最大拉力(kN):  N = " & Format(StmFoodDW, "###0.000"), False)
                    .InsertLineString("", False)
                    If nCalType = 1 Then
                        WriteW("B方向对拉螺栓强度验算满足要求!", True, True, False)
                    Else
                        WriteW("B方向对拉螺栓强度验算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                End If
            End If
        End With

    End Sub
    ''' <summary>
    ''' Same record layout and bln handling as WriteCQKB, applied to the H direction; the detail
    ''' block here starts without a leading blank line.
    ''' </summary>
    Private Sub WriteCQKH(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String, Optional ByVal bln As Boolean = True)
        Dim X_Slab As Single, Y_SLAB As Single, NailH_Lying As Single, fAreaBolt As Single
        Dim StmFoodDW As Single, nCalType As Long
        Dim LinshiString As String = ""
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nCalType) '是否计算对拉螺栓
            If nCalType = 0 Then
                If bln Then
                    .InsertString("H方向没有设置对拉螺拴！", False)
                    .InsertLineString("", False)
                End If
            Else
                Input(nFileNum, X_Slab) '螺栓直径
                Input(nFileNum, Y_SLAB) '螺栓有效直径
                Input(nFileNum, NailH_Lying) '对拉螺栓的有效面积
                Input(nFileNum, fAreaBolt) '对拉螺栓的最大容许拉力值
                Input(nFileNum, StmFoodDW) '柱箍连接螺栓所受的最大拉力
                Input(nFileNum, nCalType) '对拉螺栓强度是否满足
                If bln Then
                    .InsertString("计算公式:", False)
                    .InsertLineString("", False)
                    .InsertString("              N < [N] = fA", False)
                    .InsertLineString("", False)
                    .InsertString("其中 N —— 对拉螺栓所受的拉力；", False)
                    .InsertLineString("", False)
                    .InsertString("　　 A —— 对拉螺栓有效面积 (mm", False)
                    WriteUpNote("2", False)
                    .InsertString(")；", False)
                    .InsertLineString("", False)
                    .InsertString("　　 f —— 对拉螺栓的抗拉强度设计值，取170N/mm", False)
                    WriteUpNote("2", False)
                    .InsertString("；", False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓的直径(mm):  " & Format(X_Slab, "###0"), False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓有效直径(mm):  " & Format(Y_SLAB, "###0"), False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓有效面积(mm", False)
                    WriteUpNote("2", False)
                    .InsertString("): A = " & Format(NailH_Lying, "###0.000"), False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓最大容许拉力值(kN): [N] = " & Format(fAreaBolt, "###0.000"), False)
                    .InsertLineString("", False)
                    .InsertString("对拉螺栓所受的最大拉力(kN):  N = " & Format(StmFoodDW, "###0.000"), False)
                    .InsertLineString("", False)

                    ' Only a stored verdict of 1 passes; any other value clears gblnOpt.
                    If nCalType = 1 Then
                        WriteW("H方向对拉螺栓强度验算满足要求!", True, True, False)
                    Else
                        WriteW("H方向对拉螺栓强度验算不满足要求!", False, True, True)
                        gblnOpt = False
                    End If
                    SetDefault(False)
                End If

            End If
        End With

    End Sub

    '面板计算
    Private Sub WriteMianWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' Reads a leading text record, a calculation-method flag and a continuity flag. Both flags
        ' are always read, even when the continuity flag doesn't affect the output. It then reads
        ' the width, span, dead load, live load and q, and hands the handle to the helper. Method
        ' 0 selects simply supported wording and block 18; a nonzero method with continuity 0
        ' selects continuous wording and block 7; a nonzero method with nonzero continuity selects
        ' simply supported wording and block 18 again.
        Dim SWoodLengthB As Single, HoldColumLength As Single, SlabHeight1 As Single
        Dim HWoodFangshuNum As Single
        Dim LinshiString As String = ""
        Dim nMianBanJiSuan_JG As Long, nMianBanLRFS As Long

        Input(nFileNum, LinshiString)
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, nMianBanJiSuan_JG) '对面板的承受荷载计算方式
            Input(nFileNum, nMianBanLRFS) '面板的连续加荷的方式
            If nMianBanJiSuan_JG = 0 Then
                .InsertString("面板直接承受模板传递的荷载，应该按照均布荷载下的简支梁计算，计算如下", False)
            Else
                If nMianBanLRFS = 0 Then
                    .InsertString("面板直接承受模板传递的荷载，应该按照均布荷载下的连续梁计算，计算如下", False)
                Else
                    .InsertString("面板直接承受模板传递的荷载，应该按照均布荷载下的简支梁计算，计算如下", False)
                End If
            End If
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strWork & "\Cal_XXX2.WMF", 100, 100, True, False)
            SetDefault(False)
            WriteSpace(30, False)
            .InsertString("面板计算简图", False)
            .InsertLineString("", False)

            ' The first value is the width printed next; the following Input replaces it with the
            ' span.
            Input(nFileNum, SWoodLengthB)
            If (nMianBanJiSuan_JG = 0) Then '按简支梁计算
                .InsertString("面板的计算宽度取小钢模宽度" & Format(SWoodLengthB, "###0.00"), False)
            Else
                .InsertString("面板的计算宽度取柱箍间距" & Format(SWoodLengthB, "###0.00"), False)
            End If
            .InsertString("m。", False)
            .InsertLineString("", False)
            Input(nFileNum, SWoodLengthB) '计算跨度
            Input(nFileNum, HoldColumLength) '模板静荷载标准值
            Input(nFileNum, HWoodFangshuNum) '模板活荷载标准值
            Input(nFileNum, SlabHeight1) '均布线荷载设计值
            ' The total is the stored value. For example, 1.20×40.000×0.300 + 1.40×2.000×0.300 =
            ' 15.240 kN/m.
            .InsertString("荷载计算值 q = " & Format(fDeadL_XiShu, "###0.00") & "×" & Format(HoldColumLength, "###0.000"), False)
            .InsertString("×" & Format(SWoodLengthB, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
            .InsertString("×" & Format(HWoodFangshuNum, "###0.000"), False)
            .InsertString("×" & Format(SWoodLengthB, "###0.000"), False)
            .InsertString("=" & Format(SlabHeight1, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            If (nMianBanJiSuan_JG = 0) Then
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            Else
                If (nMianBanLRFS = 0) Then '按三跨连续梁计算
                    ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
                Else '按可调节宽度钢模计算
                    ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With


    End Sub


End Class
