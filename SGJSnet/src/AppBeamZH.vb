''' <summary>
''' Builds the beam formwork and support calculation report by reading precomputed results from a
''' sequential data file in the work folder. It writes them as formatted Chinese text, formulas and
''' pictures into the rich text control frmTestMyControl.MyRechTxt1. WriteJiSuanShu is the entry
''' point. WriteJssConditionDetail opens CAL_XXXX.DAT and calls the section writers in a fixed
''' order; each writer consumes its own run of fields with Input, so the call order must match the
''' file layout exactly, and some sections are handed to the AppSlabJH helper, which reads through
''' the same file number. Numbers are mostly printed as read rather than recomputed, pass flags from
''' the file pick the verdict text, each failure clears the global gblnOpt, and the live-load factor
''' read with the basic parameters is kept in a field and reused by later load formulas.
''' </summary>
Public Class AppBeamZH
    Inherits ClsBK

    ''' <summary>
    ''' Inserts bitmap and metafile pictures and inline symbols into the report; it is set to
    ''' Nothing at the end of WriteJiSuanShu.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Writes whole sub-sections: side load, plate section properties, formula blocks and the
    ''' support scaffold. It reads through the same open file number, so its reads advance the read
    ''' position this class depends on.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH

    ''' <summary>
    ''' Factor printed in front of the construction (live) load term in every load formula below. It
    ''' is set only by WriteBasicValue, so that method must run before WritePlate, WriteSidePlate,
    ''' WriteSideCQK, WriteDownWood or WriteDingCheng.
    ''' </summary>
    Dim fLiveL_XiShu As Single


    ''' <summary>
    ''' Writes the whole report, then adds the closing verdict only if no check has cleared gblnOpt.
    ''' This class only ever clears gblnOpt and never sets it to True, so the closing line depends
    ''' on the value the caller leaves in it before this call.
    ''' </summary>
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        Call JSS_Condition(strPath, strWork)

        If gblnOpt = True Then Call WriteW("梁模板及支撑计算满足要求！", True, True, True)

        ' Both helpers are released here, so a second call on the same instance would meet
        ' Nothing. Create a new AppBeamZH for each report.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub

    ''' <summary>
    ''' Only forwards to WriteJssConditionDetail; the With block adds nothing to the call.
    ''' </summary>
    Private Sub JSS_Condition(ByVal strPath As String, ByVal strWork As String)
        With frmTestMyControl.MyRechTxt1
            Call WriteJssConditionDetail(strPath, strWork)
        End With 'frmTestMyControl.MyRechTxt1


    End Sub

    ''' <summary>
    ''' Reads CAL_XXXX.DAT from start to end and decides which sections to write. Two integer fields
    ''' steer the layout: the first picks the title and the second, read after the load section,
    ''' picks the section list. Every reader must consume exactly the fields written for it, or all
    ''' later sections read shifted values.
    ''' </summary>
    Private Sub WriteJssConditionDetail(ByVal strPath As String, ByVal strWork As String)
        Dim nFileNum As Integer
        Dim strFile As String
        Dim nMostKind As Long

        ' The file name is appended directly, so strWork must already end with a path separator;
        ' strPath is used the same way for its BMP folder.
        strFile = strWork & "CAL_XXXX.DAT"
        ' The file number is passed to every writer and to ComMB_Fun, and the file is closed only
        ' at the end of this method.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strFile, OpenMode.Input)
        With frmTestMyControl.MyRechTxt1
            ' First field: 0 gives the combined formwork title, 1 the bamboo plywood title and 2
            ' the timber formwork title. Any other value writes no title, but reading carries on
            ' normally.
            Input(nFileNum, nMostKind)
            If nMostKind = 0 Then
                Call WriteT1("梁组合模与支撑计算书", False)
            ElseIf nMostKind = 1 Then
                Call WriteT1("梁竹胶模板与支撑计算书", False)
            ElseIf nMostKind = 2 Then
                Call WriteT1("梁木模板与支撑计算书", False)
            End If
            Call WriteT2("一、梁模板基本参数", False)
            Call WriteBasicValue(nFileNum, strPath)

            Call WriteT2("二、梁模板荷载标准值计算", False)
            Call WriteLoad(nFileNum, strPath)
            .InsertLineString("", False)
            ' The same variable is reused for a second field that sets the section layout. In the
            ' file, it must come right after the fields that WriteLoad and WriteSideLoad consume.
            Input(nFileNum, nMostKind)
            ' Layouts 0, 2 and 3 start with the bottom plate. For example, 2 gives plate, timber
            ' joist (WriteDownWood), side plate and timber prop (WriteDingCheng), while 0 or 3
            ' give plate, the joist note, side plate, tie bolts and the scaffold.
            If nMostKind = 0 Or nMostKind = 2 Or nMostKind = 3 Then
                Call WriteT2("三、梁模板底模计算", False)
                Call SetDefault(False)
                Call WritePlate(nFileNum, strWork, strPath)

                Call WriteT2("四、梁模板底木方计算", False)
                Call SetDefault(False)
                ' Only 2 reads the timber joist fields; 0 and 3 read just the one label that
                ' WriteDownLengBeam discards.
                If nMostKind = 2 Then
                    Call WriteDownWood(nFileNum, strWork, strPath)
                ElseIf nMostKind = 0 Or nMostKind = 3 Then
                    Call WriteDownLengBeam(nFileNum, strWork)
                End If

                .InsertLineString("", False)
                Call WriteT2("五、梁模板侧模计算", False)
                Call SetDefault(False)
                Call WriteSidePlate(nFileNum, strWork, strPath)

                ' Tie bolt and scaffold sections exist only for 0 and 3; layout 2 instead reads
                ' the prop fields.
                If nMostKind = 0 Or nMostKind = 3 Then
                    .InsertLineString("", False)
                    Call WriteT2("六、穿梁螺栓计算", False)
                    Call SetDefault(False)
                    Call WriteSideCQK(nFileNum, strWork, strPath)

                    .InsertLineString("", False)
                    Call WriteT2("七、梁支撑脚手架的计算", False)
                    Call SetDefault(False)
                    Call ComMB_Fun.WriteZhiCheng(nFileNum, strPath, strWork)
                Else
                    .InsertLineString("", False)
                    Call WriteT2("六、梁底模板木顶撑的计算", False)
                    Call SetDefault(False)
                    Call WriteDingCheng(nFileNum, strPath)

                End If
            Else
                ' Any other layout value, such as 1, has no bottom plate section. Headings are
                ' therefore renumbered three to six and written with SetHead_2 and
                ' InsertLineString rather than WriteT2.
                Call SetHead_2(False)
                .InsertLineString("三、梁底模板木楞计算", False)
                Call SetDefault(False)
                Call WriteDownLengBeam(nFileNum, strWork)

                .InsertLineString("", False)
                Call SetHead_2(False)
                .InsertLineString("四、梁模板侧模计算", False)
                Call SetDefault(False)
                Call WriteSidePlate(nFileNum, strWork, strPath)

                .InsertLineString("", False)
                Call SetHead_2(False)
                .InsertLineString("五、穿梁螺栓计算", False)
                Call SetDefault(False)
                Call WriteSideCQK(nFileNum, strWork, strPath)

                .InsertLineString("", False)
                Call SetHead_2(False)
                .InsertLineString("六、梁支撑脚手架的计算", False)
                Call SetDefault(False)
                Call ComMB_Fun.WriteZhiCheng(nFileNum, strPath, strWork)
            End If
            .InsertLineString("", False)
        End With 'frmTestMyControl.MyRechTxt1

        ' Closed only after every section, including those written by ComMB_Fun, has read its
        ' fields.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Reads the basic parameters section and writes geometry, bolt layout, joist size and spacing,
    ''' and plate material lines, then a layout picture. Every field is read even when its line is
    ''' not printed, which keeps the read position aligned for the later sections.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strTemp As String
        Dim fValue1 As Single, fValue2 As Single, fValue3 As Single
        Dim nMoBanKindLBanF As Long, nMoBanGpNum As Long
        Dim nMoBanLineNum As Long
        Dim nCQG_IF As Long
        strTemp = ""
        ' Each section starts with a string that is read and discarded; it only separates the
        ' sections in the file.
        Input(nFileNum, strTemp)

        ' Stored in the field for reuse by the load formulas of later sections.
        Input(nFileNum, fLiveL_XiShu)

        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            ' Used only to decide whether the tie bolt lines print; the value 2 hides them.
            Input(nFileNum, nMoBanKindLBanF)
            Input(nFileNum, fValue3)
            .InsertString("梁截面宽度 B=" & Format(fValue3, "###0") & "mm，", False)

            .InsertLineString("", False)
            Input(nFileNum, fValue3)
            .InsertString("梁截面高度 H=" & Format(fValue3, "###0") & "mm，", False)

            .InsertLineString("", False)
            ' Bolt row count, bolt diameter and spacing are read unconditionally so that the next
            ' reads stay aligned.
            Input(nFileNum, nCQG_IF)
            Input(nFileNum, nMoBanGpNum)
            Input(nFileNum, fValue1)
            ' Printed only when the type is not 2 and at least one bolt row exists. For example,
            ' type 0 with 2 rows prints the three bolt lines, while type 2 with 3 rows prints
            ' nothing.
            If nMoBanKindLBanF <> 2 And nCQG_IF > 0 Then
                .InsertString("H方向对拉螺栓" & Format(nCQG_IF, "#0") & "道，", False)
                .InsertString("对拉螺栓直径" & Format(nMoBanGpNum, "#0") & "mm，", False)

                .InsertLineString("", False)
                .InsertString("对拉螺栓在垂直于梁截面方向距离(即计算跨度)" & Format(fValue1, "###0") & "mm。", False)

                .InsertLineString("", False)
            End If

            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            .InsertString("梁模板使用的木方截面" & Format(fValue1, "###0"), False)
            .InsertString("×" & Format(fValue2, "###0") & "mm，", False)

            .InsertLineString("", False)
            ' Joist arrangement code: 0 or 2 print both bottom and side spacing, other values
            ' print only the side spacing. The same code picks the picture below.
            Input(nFileNum, nMoBanLineNum)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            If nMoBanLineNum = 0 Or nMoBanLineNum = 2 Then
                .InsertString("梁模板截面底部木方距离" & Format(fValue1, "###0") & "mm，", False)
                .InsertString("梁模板截面侧面木方距离" & Format(fValue2, "###0") & "mm。", False)
            Else
                .InsertString("梁模板截面侧面木方距离" & Format(fValue2, "###0") & "mm。", False)
            End If
            .InsertLineString("", False)

            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            .InsertString("梁底模面板厚度h=" & Format(fValue1, "###0.00") & "mm，", False)
            .InsertString("弹性模量E=" & Format(fValue2, "###0.00") & "N/mm", False)
            ' The superscript 2 after N/mm gives the stress unit N/mm².
            Call WriteUpNote("2", False)
            .InsertString("，抗弯强度[f]=" & Format(fValue3, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            .InsertString("梁侧模面板厚度h=" & Format(fValue1, "###0.00") & "mm，", False)
            .InsertString("弹性模量E=" & Format(fValue2, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("，抗弯强度[f]=" & Format(fValue3, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' Picture chosen by nMoBanLineNum: 0 shows MB1, 1 shows MB2, 2 shows MB3 and any other
            ' value shows MB4, all from strPath & "BMP\".
            Call WriteSpace(16, False)
            If nMoBanLineNum = 0 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BEAM_MB1.BMP", 100, 100, True, False)

            ElseIf nMoBanLineNum = 1 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BEAM_MB2.BMP", 100, 100, True, False)

            ElseIf nMoBanLineNum = 2 Then
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BEAM_MB3.BMP", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BEAM_MB4.BMP", 100, 100, True, False)
            End If
            Call SetDefault(False)
            .InsertLineString("", False)
        End With 'frmTestMyControl.MyRechTxt1

    End Sub

    ''' <summary>
    ''' Reads four standard loads in a fixed order and prints each with its unit: formwork
    ''' self-weight, reinforcement weight, concrete weight and construction load. The superscript 2
    ''' or 3 after kN/m marks a per-area or per-volume value.
    ''' </summary>
    Private Sub WriteLoad(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fValue As Single
        Dim strTemp As String
        strTemp = ""
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, fValue)
            .InsertLineString("", False)
            .InsertString("模板自重 = ", False)
            .InsertString(Format(fValue, "###0.000") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue)
            .InsertString("钢筋自重 = ", False)
            .InsertString(Format(fValue, "###0.000") & "kN/m", False)
            Call WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue)
            .InsertString("混凝土自重 = ", False)
            .InsertString(Format(fValue, "###0.000") & "kN/m", False)
            Call WriteUpNote("3", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue)
            .InsertString("施工荷载标准值 = ", False)
            .InsertString(Format(fValue, "###0.000") & "kN/m", False)
            Call WriteUpNote("2", False)
            .InsertString("。", False)
            .InsertLineString("", False)

            ' The side pressure part is written by the helper and consumes the fields that follow
            ' in the file.
            Call ComMB_Fun.WriteSideLoad(nFileNum, strPath)
        End With 'frmTestMyControl.MyRechTxt1

    End Sub

    ''' <summary>
    ''' Writes the bottom plate checks for bending, shear and deflection, treated as a three-span
    ''' continuous beam. Each number is read from the file and printed as it is. The only decisions
    ''' here are the pass flags after each check, which pick the verdict text and clear gblnOpt on
    ''' failure.
    ''' </summary>
    Private Sub WritePlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        Dim fValue As Single, fValue1 As Single, fValue2 As Single, fValue3 As Single
        Dim fValue4 As Single, fValue5 As Single, fValue6 As Single, fMax As Single
        Dim nIf_64 As Long

        strTemp = ""
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            ' Section properties are written by the helper and consume their own fields before
            ' this method's values.
            Call ComMB_Fun.WritePlateSect(nFileNum)

            .InsertString("梁底模板面板按照三跨度连续梁计算，计算简图如下", False)
            .InsertLineString("", False)

            Call WriteSpace(16, False)

            ' The diagram is taken from the work folder, not from the fixed BMP folder under
            ' strPath.
            PowerBmp.Pow_InsertBmpFile(strWork & "CAL_XXX1.WMF", 100, 100, True, False)
            Call SetDefault(False)
            Call WriteSpace(24, False)
            .InsertString("梁底模面板计算简图", False)
            .InsertLineString("", False)

            Call WriteT3("1.抗弯强度计算", False)
            Call SetDefault(False)
            .InsertString("抗弯强度计算公式要求：        ", False)
            .InsertString("f = M/W < [f]", False)
            .InsertLineString("", False)
            .InsertString("其中 f —— 梁底模板的抗弯强度计算值(N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString(")；", False)
            .InsertLineString("", False)
            .InsertString("　　 M —— 计算的最大弯矩 (kN.m)；", False)
            .InsertLineString("", False)

            ' Seven fields in this order: three dead loads, the construction load, two geometry
            ' factors and the resulting q. The printed order differs from the read order: fValue4
            ' multiplies every term, and fValue5 multiplies the reinforcement and concrete terms.
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)
            Input(nFileNum, fValue5)
            Input(nFileNum, fValue6)
            .InsertString("　　 q —— 作用在梁底模板的均布荷载(kN/m)；", False)
            .InsertLineString("", False)

            .InsertString("     q=0.9×1.2×(" & Format(fValue, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("+" & Format(fValue1, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("×" & Format(fValue5, "###0.00"), False)
            .InsertString("+" & Format(fValue2, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("×" & Format(fValue5, "###0.00") & ") + 0.9×", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
            .InsertString("×" & Format(fValue3, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            ' The total is the file's own value and is not recomputed from the terms shown.
            .InsertString("=" & Format(fValue6, "###0.00") & "kN/m", False)
            .InsertLineString("", False)

            .InsertString("最大弯矩计算公式如下:", False)
            .InsertLineString("", False)

            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BeamMB1.BMP", 100, 100, True, False)

            Call SetDefault(False)

            ' Load, span and moment. The span is followed by WriteUpNote("2"), so the line shows
            ' −0.10×q×l².
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fMax)
            .InsertString("M=-0.10×" & Format(fValue, "###0.000") & "×", False)
            .InsertString(Format(fValue1, "###0.000"), False)
            Call WriteUpNote("2", False)
            .InsertString("=" & Format(fMax, "###0.000") & "kN.m", False)
            .InsertLineString("", False)

            ' Moment, section modulus and stress. The 10 with superscript 6 turns the moment in
            ' kN·m into N·mm so the result is in N/mm².
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fMax)
            .InsertString("f=" & Format(fValue, "###0.000") & "×10", False)
            Call WriteUpNote("6", False)
            .InsertString("/" & Format(fValue1, "###0.0"), False)
            .InsertString("=" & Format(fMax, "###0.000") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)

            ' Allowed stress, then the pass flag; 1 means pass and any other value counts as
            ' failure.
            Input(nFileNum, fMax)
            Input(nFileNum, nIf_64)
            If nIf_64 = 1 Then
                Call WriteW("梁底模面板抗弯计算强度小于" & Format(fMax, "###0.00") & "N/mm#2#,满足要求!", True, True, False)
            Else
                ' Failure clears the global flag, which suppresses the closing verdict in
                ' WriteJiSuanShu.
                Call WriteW("梁底模面板抗弯计算强度大于" & Format(fMax, "###0.00") & "N/mm#2#,不满足要求!", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault(False)
            Call WriteT3("2.抗剪计算", False)
            Call SetDefault(False)
            .InsertString("最大剪力的计算公式如下:", False)
            .InsertLineString("", False)

            Call WriteSpace(32, False)
            .InsertString("Q = 0.6ql", False)
            .InsertLineString("", False)

            .InsertString("截面抗剪强度必须满足:", False)
            .InsertLineString("", False)

            Call WriteSpace(32, False)
            .InsertString("T = 3Q/2bh < [T]", False)
            .InsertLineString("", False)

            ' q, l and Q for Q = 0.6ql, printed as read.
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            .InsertString("其中最大剪力 Q=0.6×", False)
            .InsertString(Format(fValue, "###0.000") & "×", False)
            .InsertString(Format(fValue1, "###0.000") & "=", False)
            .InsertString(Format(fValue2, "###0.000") & "kN", False)
            .InsertLineString("", False)

            ' Q, b, h and the result T; the first three print with no decimals.
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            .InsertString("　　截面抗剪强度计算值 T=3×", False)
            .InsertString(Format(fValue, "###0") & "/(2×", False)
            .InsertString(Format(fValue1, "###0") & "×", False)
            .InsertString(Format(fValue2, "###0") & ")=", False)
            .InsertString(Format(fValue3, "###0.000") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue)
            .InsertString("　　截面抗剪强度设计值 [T]=", False)
            .InsertString(Format(fValue, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertLineString("", False)

            Input(nFileNum, nIf_64)
            ' The pass path calls SetRed_Color, and the fail path calls SetGreen_Color and writes
            ' the text with the second argument True.
            If nIf_64 = 1 Then
                Call SetRed_Color(False)
                .InsertString("面板的抗剪强度计算满足要求!", False)
            Else
                Call SetGreen_Color(False)
                .InsertString("面板的抗剪强度计算不满足要求!", True)
                gblnOpt = False
            End If
            .InsertLineString("", False)

            Call SetDefault(False)

            .InsertLineString("", False)
            Call WriteT3("3.挠度计算", False)
            .InsertLineString("", False)

            Call SetDefault(False)
            .InsertString("最大挠度计算公式如下:", False)
            .InsertLineString("", False)
            Call WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BeamMB2.BMP", 100, 100, True, False)

            Call SetDefault(False)
            ' Six fields; the construction load is not among them. So the deflection q contains
            ' dead loads only and has no 1.2 factor, unlike the bending q.
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue4)
            Input(nFileNum, fValue5)
            Input(nFileNum, fValue6)
            .InsertString("其中 q = 0.9×(" & Format(fValue, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("+" & Format(fValue1, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("×" & Format(fValue5, "###0.00"), False)
            .InsertString("+" & Format(fValue2, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("×" & Format(fValue5, "###0.00"), False)
            .InsertString(")=" & Format(fValue6, "###0.000") & "N/mm", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fMax)

            .InsertLineString("", False)
            .InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
            .InsertLineString("", False)

            Call WriteZW_U_D("v=0.677ql#4#/100EI=0.677×", False, False)
            .InsertString(Format(fValue, "###0.000") & "×", False)
            .InsertString(Format(fValue1, "###0.0"), False)
            Call WriteUpNote("4", False)
            .InsertString("/(100×" & Format(fValue2, "###0.00"), False)
            .InsertString("×" & Format(fValue3, "###0.0"), False)
            .InsertString(")=" & Format(fMax, "###0.000") & "mm", False)
            .InsertLineString("", False)

            ' Computed deflection, span and pass flag. The limit is printed as the span followed
            ' by the literal /250, not as a divided value; for example, span 600 prints "[v] =
            ' 600/250".
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, nIf_64)
            If nIf_64 = 1 Then
                Call SetRed_Color(False)
                .InsertLineString("梁底模板的挠度计算值: v = " & Format(fValue, "###0.000") &
                        "mm，小于 [v] = " & Format(fValue1, "###0") & "/250,满足要求!", False)
                .InsertString("", False)
            Else
                Call SetGreen_Color(False)
                .InsertLineString("梁底模板的挠度计算值: v = " & Format(fValue, "###0.000") &
                        "mm，大于 [v] = " & Format(fValue1, "###0") & "/250,不满足要求!", True)
                gblnOpt = False
                .InsertString("", False)

            End If

            Call SetDefault(False)
        End With 'frmTestMyControl.MyRechTxt1

    End Sub


    ''' <summary>
    ''' Reads only the discarded label and writes a fixed note that the bottom joist is covered by
    ''' the support calculation. Its part of the file therefore holds just that one field.
    ''' </summary>
    Private Sub WriteDownLengBeam(ByVal nFileNum As Integer, ByVal strWork As String)
        Dim strTemp As String


        strTemp = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("梁底木方的计算在梁模板支架计算中已经包含！", False)
            .InsertLineString("", False)
        End With 'frmTestMyControl.MyRechTxt1

    End Sub

    ''' <summary>
    ''' Writes the side plate section. The first flag picks simply supported wording for 1 and
    ''' continuous wording for any other value. The same flag picks the helper's formula block: 18
    ''' for the simple case and 7 otherwise.
    ''' </summary>
    Private Sub WriteSidePlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fTempValue As Single, fValue As Single, fValue1 As Single, fValue2 As Single
        Dim strTemp As String
        Dim nLiangIfJianZhi As Long

        strTemp = ""
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, strTemp)
            Input(nFileNum, nLiangIfJianZhi)
            If nLiangIfJianZhi = 1 Then
                .InsertString("面板直接承受模板传递的荷载，应该按照均布荷载下的简支梁计算，计算如下", False)
            Else
                .InsertString("面板直接承受模板传递的荷载，应该按照均布荷载下的连续梁计算，计算如下", False)
            End If
            .InsertLineString("", False)

            ' Side pressure, construction load, a width factor and q. The printed formula is
            ' (1.2×pressure + factor×live)×width, with q as read.
            Input(nFileNum, fTempValue)
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)

            .InsertString("作用在梁侧模板的均布荷载q=(1.2×" & Format(fTempValue, "###0.00") & "+", False)
            .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
            .InsertString("×" & Format(fValue, "###0.00"), False)
            .InsertString(")×" & Format(fValue1, "###0.00"), False)
            .InsertString("=" & Format(fValue2, "###0.000") & "N/mm", False)
            .InsertLineString("", False)

            If nLiangIfJianZhi = 1 Then
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            Else
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
            End If
        End With 'frmTestMyControl.MyRechTxt1

    End Sub

    ''' <summary>
    ''' Writes either the side stud checks when the bolt count is 0, or the tie bolt strength check
    ''' for any other count. The count is read from the file and, in the bolt branch, is also
    ''' printed as the divisor of the bolt force.
    ''' </summary>
    Private Sub WriteSideCQK(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strTemp As String
        Dim nIf_64 As Long
        Dim nLiangIfCQK As Long
        Dim nPass As Long
        Dim fValue As Single, fValue1 As Single, fValue2 As Single, fValue3 As Single, fValue4 As Single

        strTemp = ""
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)

            Input(nFileNum, strTemp)
            Input(nFileNum, nLiangIfCQK)
            If nLiangIfCQK = 0 Then
                Call SetBlackBold(False)
                Call WriteT3("1.梁侧竖楞抗弯强度计算", False)
                Call SetDefault(False)
                .InsertLineString("", False)
                .InsertString("计算公式:", False)
                .InsertLineString("", False)
                .InsertString("             f = M/W < [f]", False)
                .InsertLineString("", False)
                .InsertString("其中 f", False)
                .InsertString(" —— 梁侧竖楞抗弯强度计算值(N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)
                .InsertString("　　 M —— 梁侧竖楞的最大弯矩(N.mm)；", False)
                .InsertLineString("", False)

                ' Section modulus W, shown in cm³.
                Input(nFileNum, fValue4)

                .InsertString("　　 W —— 梁侧竖楞的净截面抵抗矩,W = ", False)
                .InsertString(Format(fValue4, "###0.00") & "cm", False)
                Call WriteUpNote("3", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                ' The design strength 13 N/mm² is fixed text here, not a value read from the file.
                .InsertString("　　 [f] —— 梁侧竖楞的抗弯强度设计值，[f] = 13N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("。", False)
                .InsertLineString("", False)

                .InsertLineString("", False)
                .InsertString("            M = ql", False)
                Call WriteUpNote("2", False)
                .InsertString(" / 8", False)
                .InsertLineString("", False)

                ' Side pressure, construction load and width; the total below is derived from
                ' these three.
                Input(nFileNum, fValue)
                Input(nFileNum, fValue1)
                Input(nFileNum, fValue2)

                .InsertString("其中 q —— 作用在模板上的侧压力；", False)
                .InsertLineString("", False)

                .InsertString("　　 q = (1.2×" & Format(fValue, "###0.00") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(fValue1, "###0.00") & ")×", False)
                .InsertString(Format(fValue2, "###0.00") & "=", False)
                ' Unlike the other totals, this one is computed here: (1.2×pressure +
                ' fLiveL_XiShu×live)×width. For example, 20, 1.4, 4 and 0.5 give (24 + 5.6)×0.5 =
                ' 14.80. No field is read for it, so the file position is unaffected.
                .InsertString(Format((1.2 * fValue + fLiveL_XiShu * fValue1) * fValue2, "###0.00") & "kN/m", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue4)
                .InsertString("　　 l —— 计算跨度(梁板高度),l = " & Format(fValue4, "###0") & "mm；", False)
                .InsertLineString("", False)

                ' q, l, W and f. The span is printed twice to show l², so the line reads
                ' q×l×l/8/W.
                Input(nFileNum, fValue)
                Input(nFileNum, fValue1)
                Input(nFileNum, fValue2)
                Input(nFileNum, fValue4)
                .InsertString("经计算得到，梁侧竖楞的抗弯强度计算值", False)
                .InsertString(Format(fValue, "###0.000"), False)
                .InsertString("×" & Format(fValue1, "###0.000"), False)
                .InsertString("×" & Format(fValue1, "###0.000"), False)
                .InsertString("/8/" & Format(fValue2, "###0.000"), False)
                .InsertString("=" & Format(fValue4, "###0.000") & "N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)

                .InsertLineString("", False)

                ' Pass flag; on failure the text says tie bolts must be placed, and gblnOpt is
                ' cleared.
                Input(nFileNum, nIf_64)
                If nIf_64 = 1 Then
                    Call SetRed_Color(False)
                    .InsertLineString("梁侧竖楞的抗弯强度验算 < [f],满足要求!", False)
                Else
                    Call SetGreen_Color(False)
                    .InsertLineString("梁侧竖楞的抗弯强度验算 > [f],不满足要求，必须布置穿梁螺栓!", True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
                Call WriteT3("2.梁侧竖楞挠度计算", False)

                .InsertString("计算公式:", False)
                .InsertLineString("", False)

                .InsertString("             v =  5ql", False)
                Call WriteUpNote("4", False)
                .InsertString(" / 384EI < [v] = l/250", False)
                .InsertLineString("", False)

                ' Two factors and their product q, in N/mm.
                Input(nFileNum, fValue)
                Input(nFileNum, fValue1)
                Input(nFileNum, fValue4)
                .InsertString("其中 q —— 作用在模板上的侧压力，q = ", False)
                .InsertString(Format(fValue, "###0.000") & "×", False)
                .InsertString(Format(fValue1, "###0.000") & "=", False)
                .InsertString(Format(fValue4, "###0.000") & "N/mm；", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue4)
                .InsertString("　　 l —— 计算跨度(梁板高度),l = " & Format(fValue4, "###0") & "mm；", False)
                .InsertLineString("", False)

                ' E = 9500 N/mm² is fixed text, and the deflection line below repeats that
                ' constant.
                .InsertString("　　 E —— 梁侧竖楞弹性模量,E = 9500N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue4)
                .InsertString("　　 I —— 梁侧竖楞截面惯性矩,I = ", False)
                .InsertString(Format(fValue4, "###0.00") & "cm", False)
                Call WriteUpNote("4", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue)
                Input(nFileNum, fValue1)
                Input(nFileNum, fValue2)
                Input(nFileNum, fValue4)
                .InsertString("梁侧竖楞的最大挠度计算值, v = ", False)
                .InsertString("5×" & Format(fValue, "###0.000"), False)
                .InsertString("×" & Format(fValue1, "###0.0"), False)
                Call WriteUpNote("4", False)
                .InsertString("/(384×9500×" & Format(fValue2, "###0.0"), False)
                .InsertString(")=" & Format(fValue4, "###0.000") & "mm；", False)
                .InsertLineString("", False)

                ' The allowed deflection is read from the file rather than derived from l/250
                ' here.
                Input(nFileNum, fValue4)
                .InsertString("梁侧竖楞的最大允许挠度值,[v] = " & Format(fValue4, "###0.000") & "mm；", False)
                .InsertLineString("", False)

                Input(nFileNum, nIf_64)
                If nIf_64 = 1 Then
                    Call SetRed_Color(False)
                    .InsertLineString("梁侧竖楞的挠度验算 v < [v],满足要求!", False)
                Else
                    Call SetGreen_Color(False)
                    .InsertLineString("梁侧竖楞的挠度验算 v > [v],不满足要求，必须布置穿梁螺栓!", True)
                    gblnOpt = False
                End If
                Call SetDefault(False)
                ' With a bolt count of 0, the bolt part prints only a note and reads nothing.
                Call WriteT3("3.穿梁螺栓强度计算", False)
                .InsertString("没有布置穿梁螺栓，无须计算!", False)
                .InsertLineString("", False)
            Else

                ' The bolt branch is taken for any nonzero count, whatever its sign.
                .InsertString("计算公式:", False)
                .InsertLineString("", False)

                .InsertString("              N < [N] = fA", False)
                .InsertLineString("", False)

                .InsertString("其中 N —— 穿梁螺栓所受的拉力；", False)
                .InsertLineString("", False)

                .InsertString("　　 A —— 穿梁螺栓有效面积 (mm", False)
                Call WriteUpNote("2", False)
                .InsertString(")；", False)
                .InsertLineString("", False)

                .InsertString("　　 f —— 穿梁螺栓的抗拉强度设计值，取170N/mm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                ' Five fields: pressure, construction load, two spacings and the resulting N. The
                ' divisor printed is nLiangIfCQK itself; for example, 2 rows prints "/2".
                Input(nFileNum, fValue)
                Input(nFileNum, fValue1)
                Input(nFileNum, fValue2)
                Input(nFileNum, fValue3)
                Input(nFileNum, fValue4)

                .InsertString("穿梁螺栓承受最大拉力 N = ", False)
                .InsertString("(1.2×" & Format(fValue, "###0.00") & "+", False)
                .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
                .InsertString("×" & Format(fValue1, "###0.00"), False)
                .InsertString(")×" & Format(fValue2, "###0.00"), False)
                .InsertString("×" & Format(fValue3, "###0.00"), False)
                .InsertString("/" & Format(nLiangIfCQK, "###0"), False)
                .InsertString("=" & Format(fValue4, "###0.00") & "kN", False)
                .InsertLineString("", False)

                ' Each of these lines reads one field and prints it in the order the file holds
                ' them: diameter, effective diameter, area, allowed force, actual force, spacing
                ' and bolts per section.
                Input(nFileNum, fValue4)
                .InsertString("穿梁螺栓直径为" & Format(fValue4, "###0") & "mm；", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue4)
                .InsertString("穿梁螺栓有效直径为" & Format(fValue4, "###0.0") & "mm；", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue4)
                .InsertString("穿梁螺栓有效面积为 A=", False)
                .InsertString(Format(fValue4, "###0.000") & "mm", False)
                Call WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue4)
                .InsertString("穿梁螺栓最大容许拉力值为 [N]=" & Format(fValue4, "###0.000") & "kN；", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue4)
                .InsertString("穿梁螺栓承受拉力最大值为 N=" & Format(fValue4, "###0.000") & "kN；", False)
                .InsertLineString("", False)

                Input(nFileNum, fValue4)
                .InsertString("穿梁螺栓的布置距离为侧龙骨的计算间距" & Format(fValue4, "###0") & "mm。", False)
                .InsertLineString("", False)

                Input(nFileNum, nPass)
                .InsertString("每个截面布置" & Format(nPass, "###0") & " 道穿梁螺栓。", False)
                .InsertLineString("", False)

                ' Pass flag: 1 writes the passing verdict, and any other value writes the failing
                ' one and clears gblnOpt.
                Input(nFileNum, nIf_64)
                If nIf_64 = 1 Then
                    Call WriteW("穿梁螺栓强度满足要求!", True, True, False)
                Else
                    Call WriteW("穿梁螺栓强度不满足要求!", False, True, True)
                    gblnOpt = False
                End If
                .InsertLineString("", False)
                Call SetDefault(False)


            End If
        End With 'frmTestMyControl.MyRechTxt1

    End Sub

    ''' <summary>
    ''' Writes the bottom timber joist section for layout 2. It reads eight fields, prints the joist
    ''' load formula, then hands the continuous beam checks to the helper with block 3.
    ''' </summary>
    Private Sub WriteDownWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim fValue As Single, fValue1 As Single, fValue2 As Single, fValue3 As Single
        Dim fValue4 As Single, fValue5 As Single, fValue6 As Single, fValue7 As Single
        Dim strTemp As String

        strTemp = ""
        Input(nFileNum, strTemp)

        With frmTestMyControl.MyRechTxt1
            .InsertString("梁底木方按照按照的均布荷载的连续梁计算。", False)
            .InsertLineString("", False)

            ' Eight fields. fValue is the first weight term, scaled by (2×fValue5 +
            ' fValue4)/fValue4. fValue1 and fValue2 are multiplied by fValue5, fValue3 is the
            ' construction load, fValue6 multiplies every term and fValue7 is the printed total.
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)
            Input(nFileNum, fValue5)
            Input(nFileNum, fValue6)
            Input(nFileNum, fValue7)

            .InsertString("作用在梁底木方的均布荷载计算：", False)
            .InsertLineString("", False)
            .InsertString("  q=1.2×(" & Format(fValue1, "###0.00"), False)
            .InsertString("+" & Format(fValue2, "###0.00"), False)
            .InsertString(")×" & Format(fValue5, "###0.00"), False)
            .InsertString("×" & Format(fValue6, "###0.00"), False)
            .InsertString("+1.2×" & Format(fValue, "###0.00") & "×(2×" & Format(fValue5, "###0.00"), False)
            .InsertString("+" & Format(fValue4, "###0.00"), False)
            .InsertString(")/" & Format(fValue4, "###0.00"), False)
            .InsertString("×" & Format(fValue6, "###0.00") & "+", False)

            .InsertString(Format(fLiveL_XiShu, "###0.00"), False)
            .InsertString("×" & Format(fValue3, "###0.00"), False)
            .InsertString("×" & Format(fValue6, "###0.00"), False)
            .InsertString("=" & Format(fValue7, "###0.000") & "kN/m", False)
            .InsertLineString("", False)

            ' The helper reads the joist check results that follow these eight fields.
            Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)
        End With 'frmTestMyControl.MyRechTxt1

    End Sub

    ''' <summary>
    ''' Writes the timber prop stability check for layout 2. It prints the prop force, the radius of
    ''' gyration, the length, the slenderness, the stability coefficient and the stress, then gives
    ''' the verdict.
    ''' </summary>
    Private Sub WriteDingCheng(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim fValue As Single, fValue1 As Single, fValue2 As Single, fValue3 As Single
        Dim fValue4 As Single, fValue5 As Single, fValue6 As Single, fValue7 As Single, fValue8 As Single
        Dim nIf_64 As Long
        Dim strTemp As String

        strTemp = ""
        Input(nFileNum, strTemp)
        With frmTestMyControl.MyRechTxt1
            .InsertString("梁底模板顶撑的稳定性计算公式为", False)
            .InsertLineString("", False)
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\BeamMB6.BMP", 100, 100, True, False)
            Call SetDefault(False)
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)
            Input(nFileNum, fValue4)
            Input(nFileNum, fValue5)
            Input(nFileNum, fValue6)
            Input(nFileNum, fValue7)

            .InsertString("其中 N —— 作用在梁底模板顶撑的荷载力，", False)
            .InsertLineString("", False)

            Call WriteSpace(16, False)

            ' The force is printed over two lines: the dead load bracket times fValue6, then the
            ' construction load term on the next line after 18 spaces. The total fValue7 is read,
            ' not computed.
            .InsertString("N=1.2×[" & Format(fValue, "###0.00"), False)
            .InsertString("×(" & Format(fValue4, "###0.00"), False)
            .InsertString("+2×" & Format(fValue5, "###0.00"), False)
            .InsertString(")+" & Format(fValue1, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("×" & Format(fValue5, "###0.00"), False)
            .InsertString("+" & Format(fValue2, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("×" & Format(fValue5, "###0.00"), False)
            .InsertString("]×" & Format(fValue6, "###0.00"), False)

            .InsertLineString("", False)

            Call WriteSpace(18, False)
            .InsertString("+" & Format(fLiveL_XiShu, "###0.00"), False)
            .InsertString("×" & Format(fValue3, "###0.00"), False)
            .InsertString("×" & Format(fValue4, "###0.00"), False)
            .InsertString("×" & Format(fValue6, "###0.00"), False)
            .InsertString("=" & Format(fValue7, "###0.00") & "kN；", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            .InsertString("　　 i —— 顶撑的回转半径，i=", False)
            ' 0.289 is about 1/√12, the radius of gyration factor of a rectangular section applied
            ' to the printed dimension.
            .InsertString("0.289×" & Format(fValue, "###0.00"), False)
            .InsertString("=" & Format(fValue1, "###0.00") & "mm；", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue)
            .InsertString("　　 L —— 顶撑的计算长度，L=", False)
            .InsertString(Format(fValue, "###0.00") & "mm；", False)
            .InsertLineString("", False)

            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            .InsertString("　　 ", False)
            ' Index 5 inserts the inline symbol for the stability coefficient; index 6 below
            ' inserts the one for the prop stress.
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压顶撑的稳定系数,由长细比 l/i=", False)
            .InsertString(Format(fValue, "###0.000") & "的结果确定；", False)
            .InsertLineString("", False)

            .InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            ' The slenderness threshold 91 only picks which formula text is shown. For example, 80
            ' shows 1/(1+(80/65)²) ≈ 0.398 and 100 shows 2800/100² = 0.28. The coefficient itself
            ' comes from the file.
            If fValue < 91 Then
                .InsertString("=1/(1+(" & Format(fValue, "###0.000"), False)
                .InsertString("/65)", False)
                Call WriteUpNote("2", False)
                .InsertString(")=" & Format(fValue1, "###0.000"), False)
            Else
                .InsertString("=2800/" & Format(fValue, "###0.000"), False)
                Call WriteUpNote("2", False)
                .InsertString("=" & Format(fValue1, "###0.000"), False)
            End If
            .InsertLineString("", False)

            ' Force, coefficient, area and resulting stress, printed as N/(φA).
            Input(nFileNum, fValue)
            Input(nFileNum, fValue1)
            Input(nFileNum, fValue2)
            Input(nFileNum, fValue3)

            .InsertString("　　 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 顶撑立杆受压强度计算值", False)
            .InsertString("；经计算得到 ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString("=" & Format(fValue, "###0.0"), False)
            .InsertString("/(" & Format(fValue1, "###0.000"), False)
            .InsertString("×" & Format(fValue2, "###0.0"), False)
            .InsertString(")=" & Format(fValue3, "###0.000") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Call SetDefault(False)

            Input(nFileNum, fValue8)
            .InsertString("     [f] —— 顶撑立杆抗压强度设计值", False)
            .InsertString("，[f]=" & Format(fValue8, "###0.00") & "N/mm", False)
            Call WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' Pass flag: 1 writes the passing verdict, and any other value writes the failing one
            ' and clears gblnOpt.
            Input(nFileNum, nIf_64)
            If nIf_64 = 1 Then
                Call SetRed_Color(False)
                .InsertLineString("顶撑的稳定性计算 σ< [f],满足要求!", False)
            Else
                Call SetGreen_Color(False)
                .InsertLineString("顶撑的稳定性计算 σ > [f],不满足要求!", True)
                gblnOpt = False
            End If
            .InsertLineString("", False)
            Call SetDefault(False)
        End With 'frmTestMyControl.MyRechTxt1

    End Sub
End Class
