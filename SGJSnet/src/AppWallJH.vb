' Writes the wall or beam-side formwork calculation report into the rich text control
' frmTestMyControl.MyRechTxt1. It reads a precomputed data file in strict sequence and mixes its
' numbers with fixed Chinese report text. WriteJiSuanShu drives WriteJssConditionDetail, which
' opens CAL_XXXX.DAT in the work folder and passes the same file number to each section writer in
' turn: basic parameters, loads, panel, keels and bolts. Each section reads exactly the records
' the file holds for it, including ones it throws away, so the order of Input calls across all
' methods must match the file layout. Fields carry the formwork kind, load factors, bolt count and
' a pressure wording selector from early sections to later ones, and gblnOpt records whether the
' bolt check passed.
Imports DevExpress
Imports DevExpress.XtraTreeList
Imports SGJSnet.WordDocument

''' <summary>
''' One instance writes one report; the fields below are filled while the report is written and read
''' by later sections.
''' </summary>
Public Class AppWallJH
    Inherits SGJSnet.ClsBK
    ''' <summary>
    ''' Inserts pictures into the report; it is released at the end of WriteJiSuanShu.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Writes the shared beam checks chosen by a numeric code, and is given the open file number so
    ''' it continues from the current position.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    Dim nGuifan As Integer
    ''' <summary>
    ''' Dead and live load partial factors printed in the panel load formula; fLiveL_XiShu is first
    ''' taken from the settings and then replaced by the data file value in WriteBasicValue.
    ''' </summary>
    Dim fDeadL_XiShu As Single
    Dim fLiveL_XiShu As Single
    ''' <summary>
    ''' Set to 1 or 2 in WriteBasicValue and passed to WriteSideLoad_Wall_Beam as Index: 1 prints
    ''' the vibrating-load wording, any other value the pouring-load wording.
    ''' </summary>
    Dim nConcretePress As Integer
    ''' <summary>
    ''' Formwork kind read as the first record: 1 is a wall, -1 a beam side; any other value writes
    ''' no main title and uses the wall headings everywhere else.
    ''' </summary>
    Dim nMark_TP As Long
    ''' <summary>
    ''' Bolt count from the settings; zero or less leaves out the bolt section, so its records are
    ''' not read.
    ''' </summary>
    Dim nLuoShuan As Integer
    ''' <summary>
    ''' Writes the whole report, then the overall pass line only if gblnOpt is still True. Both
    ''' helpers are set to Nothing afterwards, so a second call on the same instance would fail when
    ''' a section uses them.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Condition(strPath, strWork)
        If gblnOpt = True Then Call WriteW("侧模板计算满足要求！", True, True, True)
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub


    Private Sub JSS_Condition(ByVal strPath As String, ByVal strWork As String)
        WriteJssConditionDetail(strPath, strWork)
    End Sub

    ''' <summary>
    ''' Opens the data file, writes the title and code references, takes the load factors and bolt
    ''' count for the formwork kind, then calls the section writers in file order. The record k read
    ''' after the loads picks the layout: 0 gives panel, outer keel and bolts as sections three to
    ''' five; any other value gives panel, inner keel, outer keel and bolts as sections three to
    ''' six.
    ''' </summary>
    Private Sub WriteJssConditionDetail(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        Dim strFileName As String
        ' strWork is joined directly to the file name, so it must end with a path separator.
        strFileName = strWork & "CAL_XXXX.DAT"
        nFileNum = FreeFile()
        ' The open happens before the Try, so a failed open leaves nothing to close; once the file
        ' is open, the Finally closes it even if a section throws partway through reading.
        FileOpen(nFileNum, strFileName, OpenMode.Input)
        Try
        With frmTestMyControl.MyRechTxt1

            ' Must be the first record; every later read assumes the position sits just past it.
            Input(nFileNum, nMark_TP)
            If nMark_TP = 1 Then
                Call WriteT1("墙模板计算书", False)
            ElseIf nMark_TP = -1 Then
                Call WriteT1("梁侧模板计算书", False)
            End If

            .InsertLineString("依据规范：", False)
            .InsertLineString(" 《建筑施工模板安全技术规范》JGJ162-2008", False)
            .InsertLineString(" 《建筑结构可靠性设计统一标准》GB50068-2018", False)
            If nMark_TP = -1 Then
                Call WriteT2("一、梁侧模板基本参数", False)
                ' These values come from the settings for the chosen kind; the calls are not given
                ' the file number, so the read position stays where it is.
                nGuifan = Val(getdata(FindValue("大梁侧模分项系数选择", "")))
                fDeadL_XiShu = Val(getdata(FindValue("大梁侧模永久荷载分项系数", "")))
                fLiveL_XiShu = Val(getdata(FindValue("大梁侧模可变荷载分项系数", "")))
                nLuoShuan = c2Int(getdata(FindValue("大梁侧模对拉螺栓道数", "")))
            Else
                Call WriteT2("一、墙模板基本参数", False)
                nGuifan = Val(getdata(FindValue("墙梁侧模分项系数选择", "")))
                fDeadL_XiShu = Val(getdata(FindValue("墙梁侧模永久荷载分项系数", "")))
                fLiveL_XiShu = Val(getdata(FindValue("墙梁侧模可变荷载分项系数", "")))
                nLuoShuan = c2Int(getdata(FindValue("墙梁侧模对拉螺栓道数", "")))
            End If
            ' Must run before WriteLoad, because it sets nConcretePress and replaces fLiveL_XiShu.
            Call WriteBasicValue(nFileNum, strWork, strPath)
            If nMark_TP = -1 Then
                Call WriteT2("二、梁侧模板荷载标准值计算", False)
            Else
                Call WriteT2("二、墙模板荷载标准值计算", False)
            End If
            Call SetDefault(False)
            Call WriteLoad(nFileNum, strPath)
            Dim k As Integer
            ' Layout switch stored after the load records; reading it here keeps the position
            ' aligned for the panel section.
            Input(nFileNum, k)
            If k = 0 Then
                Call SetHead_2(False)
                If nMark_TP = -1 Then
                    .InsertLineString("三、梁侧模板面板的计算", False)
                Else
                    .InsertLineString("三、墙模板面板的计算", False)
                End If
                Call SetDefault(False)
                Call WriteMianZH(nFileNum, strWork, strPath)


                Call SetHead_2(False)
                If nMark_TP = -1 Then
                    .InsertLineString("四、梁侧模板龙骨的计算", False)
                Else
                    .InsertLineString("四、墙模板龙骨的计算", False)
                End If
                Call SetDefault(False)
                Call Cal_Out_Long(nFileNum, strWork, strPath)

                ' When positive, the bolt records must follow the keel records in the file, or the
                ' reads run past what is there.
                If nLuoShuan > 0 Then
                    Call SetHead_2(False)
                    .InsertLineString("五、对拉螺栓的计算", False)
                    Call SetDefault(False)
                    Call WriteResultBolt(nFileNum)
                End If
            Else
                ' Headings shift by one from here on because an inner keel section is added.
                Call SetHead_2(False)
                If nMark_TP = -1 Then
                    .InsertLineString("三、梁侧模板面板的计算", False)
                Else
                    .InsertLineString("三、墙模板面板的计算", False)
                End If
                Call SetDefault(False)
                Call WriteMianJH(nFileNum, strWork, strPath)


                Call SetHead_2(False)
                If nMark_TP = -1 Then
                    .InsertLineString("四、梁侧模板内龙骨的计算", False)
                Else
                    .InsertLineString("四、墙模板内龙骨的计算", False)
                End If
                Call SetDefault(False)
                Call Cal_In_Long(nFileNum, strWork, strPath)


                Call SetHead_2(False)
                If nMark_TP = -1 Then
                    .InsertLineString("五、梁侧模板外龙骨的计算", False)
                Else
                    .InsertLineString("五、墙模板外龙骨的计算", False)
                End If
                Call SetDefault(False)
                Call Cal_Out_Long(nFileNum, strWork, strPath)
                If nLuoShuan > 0 Then
                    Call SetHead_2(False)
                    .InsertLineString("六、对拉螺栓的计算", False)
                    Call SetDefault(False)
                    Call WriteResultBolt(nFileNum)
                End If
            End If
        End With
        Finally
            FileClose(nFileNum)
        End Try
    End Sub

    ''' <summary>
    ''' Skips one string record, writes the side load block with nConcretePress picking the wording,
    ''' and ends with a blank line.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim c As String = ""
        Input(nFileNum, c)
        With frmTestMyControl.MyRechTxt1
            Call WriteSideLoad_Wall_Beam(nFileNum, strPath, nConcretePress)
            .InsertLineString("", False)
        End With
    End Sub
    ''' <summary>
    ''' Reads in a fixed order: unit weight, initial set time, temperature, pour rate, height, one
    ''' discarded value, slump factor, formula F1, adopted F1 with importance factor, then F2 with
    ''' importance factor. Only the formula picture and text are written here; every result comes
    ''' from the file.
    ''' </summary>
    Private Sub WriteSideLoad_Wall_Beam(ByVal nFileNum As Integer, ByVal strPath As String, Optional ByVal Index As Integer = 1)
        Dim string1 As String
        ' Example: a wall wider than 100 mm gives Index 2 and the pouring wording; a beam side
        ' always gives 1 and the vibrating wording.
        If Index = 1 Then string1 = "振捣" Else string1 = "倾倒"
        Dim gfBjz As Single
        Dim gfBsj As Single
        With frmTestMyControl.MyRechTxt1
            .InsertString("强度验算要考虑新浇混凝土侧压力和" & string1 & "混凝土时产生的荷载设计值；挠度验算只考虑新浇混凝土侧压力产生荷载标准值。", False)
            .InsertLineString("", False)
            .InsertString("当浇筑速度大于10m/h或坍落度大于180mm时，新浇混凝土侧压力按公式2计算；其他情况按两个公式计算，取较小值:", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\WLOAD.BMP", 100, 100, True, False)
            Call SetDefault(False)
            ' gfBsj is reused for each parameter; each value is printed before the next read
            ' overwrites it.
            Input(nFileNum, gfBsj)
            .InsertString("其中 ", False)
            PowerBmp.InsertLaDing(strPath, 3, False)
            WriteDownNote("c", False)
            .InsertString("—— 混凝土的重力密度，取", False)
            .InsertString(Format(gfBsj, "###0.000") & "kN/m", False)
            WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Input(nFileNum, gfBsj)
            .InsertString("　　　t —— 新浇混凝土的初凝时间，为0时(表示无资料)取200/(T+15)，取", False)
            .InsertString(Format(gfBsj, "###0.000") & "h；", False)
            .InsertLineString("", False)
            Input(nFileNum, gfBsj)
            .InsertString("      T —— 混凝土的入模温度，取", False)
            .InsertString(Format(gfBsj, "###0.000") & "℃；", False)
            .InsertLineString("", False)
            Input(nFileNum, gfBsj)
            .InsertString("      V —— 混凝土的浇筑速度，取", False)
            .InsertString(Format(gfBsj, "###0.000") & "m/h；", False)
            .InsertLineString("", False)
            Input(nFileNum, gfBsj)
            .InsertString("      H —— 混凝土侧压力计算位置处至新浇混凝土顶面总高度，取", False)
            .InsertString(Format(gfBsj, "###0.000") & "m；", False)
            .InsertLineString("", False)
            ' The first of these two reads is overwritten without being printed; it only moves the
            ' file position on.
            Input(nFileNum, gfBsj)
            Input(nFileNum, gfBsj)
            WriteZW_U_D("     β—— 混凝土坍落度影响修正系数，取", False, False)
            .InsertString(Format(gfBsj, "###0.000") & "。", False)
            .InsertLineString("", False)
            ' gfBjz is the formula value and gfBsj the adopted value with the importance factor
            ' already applied.
            Input(nFileNum, gfBjz)
            Input(nFileNum, gfBsj)
            WriteZWL_U_D("根据公式计算的新浇混凝土侧压力标准值 F1=" & Format(gfBjz, "###0.000") & "kN/m#2#", True, False)
            ' The stored pressure already includes the importance factor, so it is divided back
            ' out for display. With a factor of 1.1 and 44 stored, this prints 40.000 and the next
            ' lines print 1.10×40.000=44.000.
            ' The clamp writes back to gfImp_XiShu, so every later use of it sees 1 when the value
            ' was outside (0, 10].
            If (gfImp_XiShu <= 0 Or gfImp_XiShu > 10) Then gfImp_XiShu = 1
            WriteZWL_U_D("实际计算选用的新浇混凝土侧压力标准值 F1=" & Format(gfBsj / gfImp_XiShu, "###0.000") & "kN/m#2#", True, False)
            WriteZWL_U_D("考虑结构的重要性系数" & Format(gfImp_XiShu, "###0.00") & "，实际计算中采用新浇混凝土侧压力标准值:", True, False)
            WriteZWL_U_D("    " & "F1=" & Format(gfImp_XiShu, "###0.00") & "×" & Format(gfBsj / gfImp_XiShu, "###0.000") & "=" & Format(gfBsj, "###0.000") & "kN/m#2#", True, False)
            ' F2 is also stored with the factor and divided back out the same way; with 1.1 and
            ' 4.4 stored the line prints 1.10×4.000=4.400.
            Input(nFileNum, gfBsj)
            .InsertLineString("考虑结构的重要性系数" & Format(gfImp_XiShu, "###0.00") & "，" & string1 & "混凝土时产生的荷载标准值:", False)
            .InsertString("    " & "F2=" & Format(gfImp_XiShu, "###0.00") & "×", False)
            .InsertString(Format(gfBsj / gfImp_XiShu, "###0.000") & "=", False)
            .InsertString(Format(gfBsj, "###0.000") & "kN/m", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Prints section geometry, panel type, keel layout, bolt layout and material strengths, then
    ''' inserts the assembly drawing. Which keel records exist depends on the pair nLonggu and
    ''' nBanSelect, so these branches must match how the file was written.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        Dim gfBjz As Single
        Dim gfBsj As Single
        Dim gfBdz As Single
        Dim gfGs As Single
        Dim nBanSelect As Long
        Dim nLonggu As Long
        Dim nLuoShuan_Width As Long
        strTemp = ""
        ' This string record is read and then overwritten without use.
        Call Input(nFileNum, strTemp)
        ' Replaces the live load factor taken from the settings; the panel formulas print this
        ' file value.
        Call Input(nFileNum, fLiveL_XiShu)
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Call Input(nFileNum, gfBjz)
            Call Input(nFileNum, gfBsj)
            Call Input(nFileNum, gfBdz)
            ' Example: a wall with section width 200 mm sets 2; a beam side, or a wall 100 mm wide
            ' or less, keeps 1.
            nConcretePress = 1
            If nMark_TP = 1 And gfBjz > 100 Then nConcretePress = 2
            .InsertString("计算断面宽度" & Format(gfBjz, "###0") & "mm，", False)
            .InsertString("高度" & Format(gfBsj, "###0") & "mm，", False)
            .InsertString("两侧楼板厚度" & Format(gfBdz, "###0") & "mm。", False)
            .InsertLineString("", False)
            ' 0 is the small steel form panel, which carries an extra type string; any other value
            ' prints plywood and reads nothing more.
            Call Input(nFileNum, nBanSelect)
            If nBanSelect = 0 Then
                .InsertString("模板面板采用组合小钢模，", False)
                Call Input(nFileNum, strTemp)
                .InsertString("小钢模主要类型" & strTemp & "。", False)
            Else
                .InsertString("模板面板采用普通胶合板。", False)
            End If
            .InsertLineString("", False)
            ' Only the four 0/1 combinations read keel records; for any other value of either flag
            ' none are read, and the bolt reads below take whatever records come next.
            Call Input(nFileNum, nLonggu)
            If nLonggu = 0 And nBanSelect = 0 Then
                Call Input(nFileNum, gfBjz)
                .InsertString("外龙骨间距" & Format(gfBjz, "###0") & "mm，", False)
                Call Input(nFileNum, strTemp)
                .InsertString("外龙骨采用" & strTemp & "。", False)
            ElseIf nLonggu = 1 And nBanSelect = 0 Then


                ' Steel panel with keel mode 1 reads only the outer keel material, with no
                ' spacing.
                Call Input(nFileNum, strTemp)
                .InsertString("外龙骨采用" & strTemp & "。", False)
            ElseIf nLonggu = 0 And nBanSelect = 1 Then
                ' nLuoShuan_Width holds the inner keel count here and is reused for the bolt count
                ' below.
                Call Input(nFileNum, nLuoShuan_Width)
                .InsertString("内龙骨布置" & Format(nLuoShuan_Width, "###0") & "道，", False)
                Call Input(nFileNum, strTemp)
                .InsertString("内龙骨采用" & strTemp & "。", False)
                .InsertLineString("", False)
                Call Input(nFileNum, gfBjz)
                .InsertString("外龙骨间距" & Format(gfBjz, "###0") & "mm，", False)
                Call Input(nFileNum, strTemp)
                .InsertString("外龙骨采用" & strTemp & "。", False)
            ElseIf nLonggu = 1 And nBanSelect = 1 Then
                Call Input(nFileNum, gfBjz)
                .InsertString("内龙骨间距" & Format(gfBjz, "###0") & "mm，", False)
                Call Input(nFileNum, strTemp)
                .InsertString("内龙骨采用" & strTemp & "，", False)
                Call Input(nFileNum, strTemp)
                .InsertString("外龙骨采用" & strTemp & "。", False)
            End If
            .InsertLineString("", False)
            ' Bolt layout: count, horizontal spacing kept as text and printed as stored, spacing
            ' along the span, and diameter.
            Call Input(nFileNum, nLuoShuan_Width)
            Call Input(nFileNum, strTemp)
            Call Input(nFileNum, gfBjz)
            Call Input(nFileNum, gfBsj)
            .InsertString("对拉螺栓布置" & Format(nLuoShuan_Width, "###0") & "道，", False)
            .InsertString("在断面内水平间距" & strTemp & "mm，", False)
            .InsertString("断面跨度方向间距" & Format(gfBjz, "###0") & "mm，", False)
            .InsertString("直径" & Format(gfBsj, "###0") & "mm。", False)
            .InsertLineString("", False)
            ' Panel thickness, shear strength, bending strength and elastic modulus, in that
            ' order.
            Call Input(nFileNum, gfBjz)
            Call Input(nFileNum, gfBsj)
            Call Input(nFileNum, gfBdz)
            Call Input(nFileNum, gfGs)
            .InsertString("面板厚度" & Format(gfBjz, "###0.00") & "mm，剪切强度", False)
            .InsertString(Format(gfBsj, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(gfBdz, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(gfGs, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            ' Timber properties follow: three values, with no thickness.
            Call Input(nFileNum, gfBjz)
            Call Input(nFileNum, gfBsj)
            Call Input(nFileNum, gfBdz)
            .InsertString("木方剪切强度", False)
            .InsertString(Format(gfBjz, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，抗弯强度" & Format(gfBsj, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("，弹性模量" & Format(gfBdz, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The drawing is read from the work folder and then deleted, so it must be produced
            ' again before each report; Kill raises an error if the file is absent.
            PowerBmp.Pow_InsertBmpFile(strWork & "CA_BEAM_H.WMF", 100, 100, True, False)
            Kill(strWork & "CA_BEAM_H.WMF")
            Call SetDefault(False)
            WriteSpace(32, False)
            .InsertString("模板组装示意图", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' Panel section for a nonzero k: prints the beam model, the calculation width and the load
    ''' formula, then passes the file to WriteBookFunction code 5 for the checks.
    ''' </summary>
    Private Sub WriteMianJH(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        Dim gfBjz As Single
        Dim gfBsj As Single
        Dim gfBdz As Single
        Dim gfGs As Single
        Dim nBanSelect As Long
        strTemp = ""
        Call Input(nFileNum, strTemp)
        Call Input(nFileNum, nBanSelect)
        With frmTestMyControl.MyRechTxt1
            ' 0 picks continuous-beam wording and any other value simply supported; the reads that
            ' follow are the same in both cases.
            If nBanSelect = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照连续梁计算。", False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
            End If
            .InsertLineString("", False)
            Call Input(nFileNum, gfBjz)
            .InsertString("面板的计算宽度取" & Format(gfBjz, "###0.00"), False)
            .InsertString("m。", False)
            .InsertLineString("", False)
            ' The second width value replaces the first and is the one used in the formula; gfGs
            ' is the stored result, not computed here. Example: factors 1.2 and 1.4 with 0.5, 40,
            ' 4 and 26.8 stored print q = 1.20×40.000×0.500+1.40×4.000×0.500=26.800kN/m.
            Call Input(nFileNum, gfBjz)
            Call Input(nFileNum, gfBsj)
            Call Input(nFileNum, gfBdz)
            Call Input(nFileNum, gfGs)
            .InsertString("荷载计算值 q = " & Format(fDeadL_XiShu, "###0.00") & "×" & Format(gfBsj, "###0.000"), False)
            .InsertString("×" & Format(gfBjz, "###0.000") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
            .InsertString("×" & Format(gfBdz, "###0.000"), False)
            .InsertString("×" & Format(gfBjz, "###0.000"), False)
            .InsertString("=" & Format(gfGs, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1, False)
        End With
    End Sub


    ''' <summary>
    ''' Panel section for k equal to 0: both branches read the same five values; nBanSelect picks
    ''' simply supported wording with code 18, or continuous-over-outer-keel wording with code 19.
    ''' </summary>
    Private Sub WriteMianZH(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        Dim gfBjz As Single
        Dim gfBsj As Single
        Dim gfBdz As Single
        Dim gfGs As Single
        Dim nBanSelect As Long
        strTemp = ""
        Call Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            Call Input(nFileNum, nBanSelect)
            If nBanSelect = 0 Then
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。", False)
                .InsertLineString("", False)
                Call Input(nFileNum, gfBjz)
                .InsertString("面板的计算宽度取小钢模宽度" & Format(gfBjz, "###0.00"), False)
                .InsertString("m。", False)
                .InsertLineString("", False)
                Call Input(nFileNum, gfBjz)
                Call Input(nFileNum, gfBsj)
                Call Input(nFileNum, gfBdz)
                Call Input(nFileNum, gfGs)
                .InsertString("荷载计算值 q = " & Format(fDeadL_XiShu, "###0.00") & "×" & Format(gfBsj, "###0.000"), False)
                .InsertString("×" & Format(gfBjz, "###0.000") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(gfBdz, "###0.000"), False)
                .InsertString("×" & Format(gfBjz, "###0.000"), False)
                .InsertString("=" & Format(gfGs, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            Else
                .InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照外龙骨支撑连续梁计算。", False)
                .InsertLineString("", False)
                Call Input(nFileNum, gfBjz)
                .InsertString("面板的计算宽度取小钢模宽度" & Format(gfBjz, "###0.00"), False)
                .InsertString("m。", False)
                .InsertLineString("", False)
                Call Input(nFileNum, gfBjz)
                Call Input(nFileNum, gfBsj)
                Call Input(nFileNum, gfBdz)
                Call Input(nFileNum, gfGs)
                .InsertString("荷载计算值 q = " & Format(fDeadL_XiShu, "###0.00") & "×" & Format(gfBsj, "###0.000"), False)
                .InsertString("×" & Format(gfBjz, "###0.000") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(gfBdz, "###0.000"), False)
                .InsertString("×" & Format(gfBjz, "###0.000"), False)
                .InsertString("=" & Format(gfGs, "###0.000") & "kN/m", False)
                .InsertLineString("", False)
                ComMB_Fun.WriteBookFunction(19, nFileNum, strWork, strPath, 1, False)
            End If
        End With
    End Sub


    ''' <summary>
    ''' Inner keel section: prints the strength load formula from five stored values, works out the
    ''' deflection load itself, then picks a check code from the panel kind and keel mode.
    ''' </summary>
    Private Sub Cal_In_Long(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        Dim gfBjz As Single
        Dim gfBsj As Single
        Dim gfBdz As Single
        Dim gfGs As Single
        Dim gfBxs As Single
        Dim nBanSelect As Long
        Dim nLonggu As Long
        strTemp = ""
        Call Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            Call Input(nFileNum, nBanSelect)

            Call Input(nFileNum, nLonggu)
            .InsertString("内龙骨直接承受模板传递的荷载，通常按照均布荷载连续梁计算。", False)
            .InsertLineString("", False)
            Call Input(nFileNum, gfBjz)
            Call Input(nFileNum, gfBsj)
            Call Input(nFileNum, gfBdz)
            Call Input(nFileNum, gfGs)
            Call Input(nFileNum, gfBxs)

            ' Printed as dead factor×a×b + c×a×d = e, where the second term's coefficient is the
            ' stored c with one decimal, not fLiveL_XiShu.
            .InsertString("内龙骨强度计算均布荷载q=" & Format(fDeadL_XiShu, "###0.00") & "×" & Format(gfBjz, "###0.00"), False)
            .InsertString("×" & Format(gfBsj, "###0.00"), False)
            .InsertString("+" & Format(gfBdz, "###0.0"), False)
            .InsertString("×" & Format(gfBjz, "###0.00"), False)
            .InsertString("×" & Format(gfGs, "###0.00"), False)
            .InsertString("=" & Format(gfBxs, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' Computed here rather than read: with gfBjz 0.3 and gfBsj 40 this prints
            ' 0.30×40.00=12.000kN/m.
            .InsertString("挠度计算荷载标准值q=" & Format(gfBjz, "###0.00"), False)
            .InsertString("×" & Format(gfBsj, "###0.00"), False)
            .InsertString("=" & Format(gfBjz * gfBsj, "###0.000") & "kN/m", False)
            .InsertLineString("", False)
            ' Codes: steel panel gives 12 for modes 2 and 6, else 13; any other panel gives 17 for
            ' modes 2 and 6, else 15.
            If nBanSelect = 0 Then
                If nLonggu = 2 Or nLonggu = 6 Then
                    ComMB_Fun.WriteBookFunction(12, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)
                End If
            Else
                If nLonggu = 2 Or nLonggu = 6 Then
                    ComMB_Fun.WriteBookFunction(17, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(15, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With
    End Sub
    ''' <summary>
    ''' Outer keel section, used by both layouts. Reads a string, the panel kind and the keel mode;
    ''' the code passed on is 16 for modes 2 and 6 and 14 otherwise, whatever the panel kind.
    ''' </summary>
    Private Sub Cal_Out_Long(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        Dim nBanSelect As Long
        Dim nLonggu As Long
        strTemp = ""
        Call Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            Call Input(nFileNum, nBanSelect)
            Call Input(nFileNum, nLonggu)
            .InsertString("外龙骨承受内龙骨传递的荷载，按照集中荷载下连续梁计算。", False)
            .InsertLineString("", False)
            If nBanSelect = 0 Then
                If nLonggu = 2 Or nLonggu = 6 Then
                    ComMB_Fun.WriteBookFunction(16, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(14, nFileNum, strWork, strPath, 1, False)
                End If
            Else
                If nLonggu = 2 Or nLonggu = 6 Then
                    ComMB_Fun.WriteBookFunction(16, nFileNum, strWork, strPath, 1, False)
                Else
                    ComMB_Fun.WriteBookFunction(14, nFileNum, strWork, strPath, 1, False)
                End If
            End If
        End With
    End Sub


    ''' <summary>
    ''' Bolt section: prints the tension formula, then reads diameter, effective diameter, effective
    ''' area, allowable tension, actual tension and a pass flag, in that order.
    ''' </summary>
    Private Sub WriteResultBolt(ByVal nFileNum As Integer)
        Dim gftemp As Single
        Dim nResultTemp As Long
        Dim strName As String
        strName = ""
        Call Input(nFileNum, strName)
        ' The name read from the file only moves the position on; the printed name is fixed.
        strName = "对拉螺栓"
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("计算公式:", False)
            .InsertLineString("", False)
            .InsertString("              N < [N] = fA", False)
            .InsertLineString("", False)
            .InsertString("其中 N —— " & strName & "所受的拉力；", False)
            .InsertLineString("", False)
            .InsertString("　　 A —— " & strName & "有效面积 (mm", False)
            WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            ' The 170 N/mm² strength is fixed text, not read from the file.
            .InsertString("　　 f —— " & strName & "的抗拉强度设计值，取170N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)
            Call Input(nFileNum, gftemp)
            .InsertString(strName & "的直径(mm):  " & Format(gftemp, "###0"), False)
            .InsertLineString("", False)
            Call Input(nFileNum, gftemp)
            .InsertString(strName & "有效直径(mm):  " & Format(gftemp, "###0"), False)
            .InsertLineString("", False)
            Call Input(nFileNum, gftemp)
            .InsertString(strName & "有效面积(mm", False)
            WriteUpNote("2", False)
            .InsertString("): A = " & Format(gftemp, "###0.000"), False)
            .InsertLineString("", False)
            Call Input(nFileNum, gftemp)
            .InsertString(strName & "最大容许拉力值(kN): [N] = " & Format(gftemp, "###0.000"), False)
            .InsertLineString("", False)
            Call Input(nFileNum, gftemp)
            .InsertString(strName & "所受的最大拉力(kN):  N = " & Format(gftemp, "###0.000"), False)
            .InsertLineString("", False)
            ' Only 1 counts as a pass; any other value prints the failure and clears gblnOpt,
            ' which stops WriteJiSuanShu from printing the overall pass line.
            Call Input(nFileNum, nResultTemp)
            If nResultTemp = 1 Then
                Call WriteW(strName & "强度验算满足要求!", True, True, False)
            Else
                Call WriteW(strName & "强度验算不满足要求!", False, True, True)
                gblnOpt = False
            End If


            Call SetDefault(False)
            .InsertLineString("", False)
        End With
    End Sub


End Class
