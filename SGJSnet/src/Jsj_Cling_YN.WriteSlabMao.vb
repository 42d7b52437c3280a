' Writes the calculation-report sections for an unloading platform's cable, compression strut,
' lifting ring, beam-to-slab anchorage and construction notes into the shared rich-text control
' frmTestMyControl.MyRechTxt1, and looks up section names and areas. Each Write method reads
' results one by one from the open file nFileNum with Input and formats them beside formula
' bitmaps loaded from strPath + "BMP\"; none of these results is recomputed here. The reads are
' positional, so the order and types of the Input calls must match how the file was written. Flags
' read from the file decide how many more fields a method consumes. Failed checks set the shared
' gblnOpt to False.
Partial Public Class Jsj_Cling_YN
    Inherits ClsBK
#Region "----全局变量----"
#End Region


#Region "Write钢丝绳及下面的槽钢梁"
    ''' <summary>
    ''' Explains the allowable cable tension formula, then reads four Single fields and one String
    ''' field from nFileNum, in that order.
    ''' </summary>
    Private Sub WriteSengLa(ByVal nFileNum As Integer, ByVal strPath As String)
        '计算公式

        Dim Temp1, temp2, temp3, temp4 As Single
        Dim sRedFlag As String = ""
        With frmTestMyControl.MyRechTxt1
            .InsertString("如果上面采用钢丝绳，钢丝绳的容许拉力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            ' The bitmap path is built by plain concatenation, so strPath must already end with a
            ' path separator for the BMP subfolder to resolve.
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SENG.bmp", 100, 100, True, False)

            SetDefault(False)
            .InsertLineString("", False)
            .InsertString("其中[F", False)
            WriteDownNote("g", False)
            .InsertString("] —— 钢丝绳的容许拉力(kN)；", False)
            .InsertLineString("", False)
            .InsertString("     F", False)
            WriteDownNote("g", False)
            .InsertString(" —— 钢丝绳的钢丝破断拉力总和(kN)；", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            .InsertString("     计算中可以近似计算F", False)
            WriteDownNote("g", False)
            .InsertString("=0.5d", False)
            WriteUpNote("2", False)
            .InsertString("，d为钢丝绳直径(mm)；", False)
            .InsertLineString("", False)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 1, False)
            .InsertString(" —— 钢丝绳之间的荷载不均匀系数，对6×19、6×37、6×61钢丝绳分别取0.85、0.82和0.8；", False)
            .InsertLineString("", False)
            .InsertString("     K", False)
            .InsertString(" —— 钢丝绳使用安全系数。", False)
            .InsertLineString("", False)


            ' The four reads fill Temp1 through temp4 in file order, but the sentence below prints
            ' them as temp3 × Temp1 / temp4 = temp2. For example, temp3 = 2, Temp1 = 50 and temp4
            ' = 0.85 print "2.000×50.000/0.850=" followed by whatever temp2 holds, because the
            ' quotient is not computed here.
            Input(nFileNum, Temp1)
            Input(nFileNum, temp2)
            Input(nFileNum, temp3)
            Input(nFileNum, temp4)
            .InsertString("选择拉钢丝绳的破断拉力要大于", False)
            ' "###0.000" always gives at least one integer digit and three decimals, so 0.5 prints
            ' as "0.500".
            .InsertString(Format(temp3, "###0.000") + "×", False)
            .InsertString(Format(Temp1, "###0.000") + "/", False)
            .InsertString(Format(temp4, "###0.000") + "=", False)
            .InsertString(Format(temp2, "###0.000") + "kN。", False)
            .InsertLineString("", False)

            ' The fifth field is a ready-made message string printed as-is in red; SetDefault
            ' afterwards keeps the red from carrying into the next section.
            Input(nFileNum, sRedFlag)
            SetRed_Color(False)
            .InsertString(sRedFlag, False)
            .InsertLineString("", False)
            SetDefault(False)
        End With
    End Sub

    ''' <summary>
    ''' Reads six Single fields (N, stability coefficient, i, l, A, computed stress) and then one
    ''' Integer pass flag. The single variable temp is reused for every value.
    ''' </summary>
    Private Sub WriteGanYa(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim temp As Single
        Dim Temp2 As Integer
        With frmTestMyControl.MyRechTxt1
            .InsertLineString("", False)
            .InsertString("下面压杆以", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("48×3.5钢管计算，斜压杆的容许压力按照下式计算：", False)
            .InsertLineString("", False)
            WriteSpace(16, False)
            PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_YA.BMP", 100, 100, True, False)
            SetDefault(False)
            .InsertLineString("", False)

            ' Input overwrites temp each time, so each value has to be printed before the next
            ' read.
            Input(nFileNum, temp)
            .InsertString("其中  N —— 受压斜杆的轴心压力设计值，N = ", False)
            .InsertString(Format(temp, "###0.00") + "kN；", False)
            .InsertLineString("", False)

            Input(nFileNum, temp)
            .InsertString("     ", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString(" —— 轴心受压斜杆的稳定系数,由长细比l/i", False)
            .InsertString("查表得到", False)
            PowerBmp.InsertLaDing(strPath, 5, False)
            .InsertString("= " + Format(temp, "###0.00") + "；", False)
            .InsertLineString("", False)

            Input(nFileNum, temp)
            .InsertString("      i —— 计算受压斜杆的截面回转半径，i = ", False)
            .InsertString(Format(temp, "###0.00") + "cm；", False)
            .InsertLineString("", False)

            Input(nFileNum, temp)
            .InsertString("      l", False)
            .InsertString(" —— 受最大压力斜杆计算长度，l = ", False)
            .InsertString(Format(temp, "###0.00") + "m；", False)
            .InsertLineString("", False)

            Input(nFileNum, temp)
            .InsertString("      A", False)
            .InsertString(" —— 受压斜杆净截面面积，A =", False)
            .InsertString(Format(temp, "###0.00") + "cm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            Input(nFileNum, temp)
            .InsertString("      ", False)
            PowerBmp.InsertLaDing(strPath, 6, False)
            .InsertString(" —— 受压斜杆受压强度计算值，经计算得到结果是 ", False)
            .InsertString(Format(temp, "###0.00") + " N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            SetDefault(False)
            ' The 205 N/mm² design strength is fixed text, so no file field is consumed for it.
            .InsertString("     [f] —— 受压斜杆抗压强度设计值，f = 205N/mm", False)
            WriteUpNote("2", False)
            .InsertString("；", False)
            .InsertLineString("", False)

            ' Only a flag of 1 counts as passed. Any other value, including 0, takes the failure
            ' branch, which also clears the shared gblnOpt so the overall result is marked as not
            ' satisfied.
            Input(nFileNum, Temp2)
            If Temp2 = 1 Then
                SetRed_Color(False)
                .InsertLineString("受压斜杆的稳定性计算 σ < [f],满足要求! ", False)
            Else
                SetGreen_Color(False)
                .InsertLineString("受压斜杆的稳定性计算 σ> [f], 不满足要求!", True)
                gblnOpt = False
            End If
            ' Resets formatting after either branch so the chosen colour does not carry into the
            ' following section.
            SetDefault(False)

        End With
    End Sub
    ''' <summary>
    ''' 计算钢丝绳的拉环
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <param name="strPath"></param>
    ''' <remarks></remarks>
    Private Sub WriteDiaoHuan(ByVal nFileNum As Integer, ByVal strPath As String)

        ' "As New Single" just gives a zero-initialised Single, the same as a plain Dim.
        Dim temp As New Single
        Dim temp1 As New Single
        Dim D As Integer
        Dim tag As Integer
        Dim Name As String = ""
        With frmTestMyControl.MyRechTxt1
            ' Name, tag and the load temp are always read, even when tag is not 1. temp1 and D are
            ' read only in the tag = 1 branch, so the file must contain them only in that case.
            Input(nFileNum, Name)
            Input(nFileNum, tag)

            Input(nFileNum, temp)
            If tag = 1 Then
                .InsertString("钢丝拉绳(斜拉杆)的轴力R", False)
                WriteDownNote("U", False)
                .InsertString("我们均取最大值进行计算作为吊环的拉力N，为", False)
                .InsertLineString("", False)
                .InsertString("N=R", False)
                WriteDownNote("U", False)
                ' The load is shown in kN here and multiplied by 1000 below to show it in N inside
                ' the diameter expression.
                .InsertString("=" + Format(temp, "###0.000") + "kN   ", False)
                .InsertLineString("", False)
                .InsertString("钢板处吊环强度计算公式为", False)
                .InsertLineString("", False)
                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_LA.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("其中 [f] 为拉环钢筋抗拉强度，按照《混凝土结构设计规范》2010中9.7.6规定[f] = 65N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                SetRed_Color(False)
                ' temp1 and D are read in this order. D is the minimum ring diameter already
                ' computed when the file was written.
                Input(nFileNum, temp1)
                Input(nFileNum, D)
                .InsertString("所需要的吊环最小直径 D=[", False)
                ' The expression is only displayed. For temp = 10 it reads
                ' "10000×4/(3.14159×65×2)", whose square root (the 1/2 superscript) is about 9.9
                ' mm. The number printed after "=" is D from the file, not this result.
                .InsertString(Format(temp * 1000, "###0") + "×4/(3.14159×65×2)]", False)
                WriteUpNote("1/2", False)
                SetRed_Color(False)
                .InsertString("=" + Format(D, "###0") + "mm", False)
                .InsertLineString("", False)
                SetDefault(False)

            End If
        End With
    End Sub

    ''' <summary>
    ''' 写入文字说明
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <param name="strPath"></param>
    ''' <remarks></remarks>
    Private Sub WriteText(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Writes fixed construction notes and never reads nFileNum or strPath, so calling it
        ' between other sections does not move the file position.
        With frmTestMyControl.MyRechTxt1
            .InsertString("1.卸料平台的上部位结点，必须位于建筑物上，不得设置在脚手架等施工设备上；", False)
            .InsertLineString("", False)
            .InsertString("2.斜拉杆或钢丝绳，构造上宜两边各设置前后两道，并进行相应的受力计算；", False)
            .InsertLineString("", False)
            .InsertString("3.卸料平台安装时，钢丝绳应采用专用的挂钩挂牢，建筑物锐角口围系钢丝绳处应加", False)
            .InsertLineString("", False)
            .InsertString("  补软垫物，平台外口应略高于内口；", False)
            .InsertLineString("", False)
            .InsertString("4.卸料平台左右两侧必须装置固定的防护栏；", False)
            .InsertLineString("", False)
            .InsertString("5.卸料平台吊装，需要横梁支撑点电焊固定，接好钢丝绳，经过检验才能松卸起重吊钩；", False)
            .InsertLineString("", False)
            .InsertString("6.钢丝绳与水平钢梁的夹角最好在45-60度；", False)
            .InsertLineString("", False)
            .InsertString("7.卸料平台使用时，应有专人负责检查，发现钢丝绳有锈蚀损坏应及时调换，焊缝脱焊应及时修复；", False)
            .InsertLineString("", False)
            .InsertString("8.操作平台上应显著标明容许荷载，人员和物料总重量严禁超过设计容许荷载，配专人监督。", False)
            .InsertLineString("", False)
        End With
    End Sub

    ''' <summary>
    ''' 对于悬臂梁锚固点与梁翼缘焊接对接焊缝
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <param name="strPath"></param>
    ''' <remarks></remarks>
    Private Sub WriteSlabMaoA(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Q and S are read in N, since they are printed divided by 1000 as kN; Ax is printed in
        ' mm².
        Dim Q As Single
        Dim S As Single
        Dim Ax As Single

        Dim JudgeFill1 As Integer

        Dim f1 As Single
        Dim f2 As Single
        Dim f3 As Single
        Dim f4 As Single

        Dim tag As Integer
        With frmTestMyControl.MyRechTxt1
            ' First anchorage flag: 1 selects the butt-weld check. Any other value passes the
            ' current file position to WriteSlabMaoB, which then reads its own flag.
            Input(nFileNum, JudgeFill1)
            If JudgeFill1 = 1 Then
                .InsertString("水平钢梁与楼板采用对接焊缝，弯矩和剪力共同作用的对接焊缝计算如下：", False)
                .InsertLineString("", False)
                .InsertString("对接焊缝在正应力与剪应力作用计算公式为", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\Han_01.BMP", 100, 100, True, False)
                SetDefault(False)

                ' Ax is read twice. This first value is printed as the minimum weld area; the
                ' later read overwrites it with the full section area used in the stress lines.
                Input(nFileNum, Ax)
                .InsertString("经过计算得到满足上式的最小对接焊缝面积 A =" + Format(Ax, "###0") + "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)

                Input(nFileNum, Q)
                Input(nFileNum, S)
                Input(nFileNum, Ax)
                ' f1 through f4 are printed exactly as read: normal stress, shear stress, combined
                ' strength and design strength. With Q = 20000 and Ax = 400, the line shows
                ' "20000.00/400.00 = " followed by f1, not a quotient computed here.
                Input(nFileNum, f1)
                Input(nFileNum, f2)
                Input(nFileNum, f3)
                Input(nFileNum, f4)
                .InsertString("其中 N —— 对接焊缝轴向力，N=" + Format(Q / 1000, "###0.000") + "kN；", False)
                .InsertLineString("", False)
                .InsertString("     F —— 对接焊缝切向力，F=" + Format(S / 1000, "###0.000") + "kN；", False)
                .InsertLineString("", False)
                .InsertString("     A —— 水平钢梁满焊的截面积，A=" + Format(Ax, "###0") + "mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("     f", False)
                WriteDownNote("t", False)
                .InsertString(" —— 对接焊缝的抗拉或抗压强度，取" + Format(f4, "###0.0") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到焊缝正应力强度", False)
                PowerBmp.InsertLaDing(strPath, 6, False)
                .InsertString(" = " + Format(Q, "###0.00"), False)
                .InsertString("/" + Format(Ax, "###0.00"), False)
                .InsertString(" = " + Format(f1, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("            焊缝剪应力强度f", False)
                .InsertString(" = " + Format(S, "###0.00"), False)
                .InsertString("/" + Format(Ax, "###0.00"), False)
                .InsertString(" = " + Format(f2, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                .InsertString("            焊缝总强度为", False)
                .InsertString(Format(f3, "###0.00") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                ' Pass flag: 1 writes the satisfied message. Any other value writes the failure
                ' message with different WriteW switches and clears gblnOpt.
                Input(nFileNum, tag)
                If tag = 1 Then
                    WriteW("对接焊缝的强度计算满足要求!", True, True, False)
                Else
                    WriteW("对接焊缝的强度计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If

                .InsertLineString("", False)
                SetDefault(False)
            Else
                ' Falls through to the pull-ring or anchor-bolt section. The blank line after this
                ' If is written in both cases.
                WriteSlabMaoB(nFileNum, strPath)
            End If
            .InsertLineString("", False)
        End With

    End Sub
    ''' <summary>
    ''' 水平钢梁与楼板压点的拉环或地锚螺栓计算
    ''' </summary>
    ''' <param name="nFileNum"></param>
    ''' <param name="strPath"></param>
    ''' <remarks></remarks>
    Private Sub WriteSlabMaoB(ByVal nFileNum As Integer, ByVal strPath As String)
        ' Reads its own flag first. With 1, the pull-ring branch consumes Ru and a diameter.
        ' Otherwise the anchor-bolt branch consumes ten values and then a pass flag.
        Dim Ru As Single

        Dim temp As Single
        Dim temp1 As Single
        Dim JudgeFill2 As Integer
        Dim K1 As Integer
        Dim HRBwidth As Single
        Dim Tweidth As Single
        Dim bb As Single
        Dim N As Single
        Dim fg As Single
        Dim Vg As Single
        Dim Nvg As Single
        Dim Tag As Integer
        With frmTestMyControl.MyRechTxt1
            Input(nFileNum, JudgeFill2)
            If JudgeFill2 = 1 Then
                .InsertString("水平钢梁与楼板压点如果采用钢筋拉环，拉环强度计算如下：", False)
                .InsertLineString("", False)

                ' Ru is in kN; the formula line multiplies it by 1000, so Ru = 8 shows
                ' "8000×4/(3.1416×65×2)". The diameter after "=" is the next field, temp.
                Input(nFileNum, Ru)
                .InsertString("水平钢梁与楼板压点的拉环受力R", False)
                .InsertString("=" + Format(Ru, "###0.000") + "kN   ", False)
                .InsertLineString("", False)
                .InsertString("水平钢梁与楼板压点的拉环强度计算公式为", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_LA.BMP", 100, 100, True, False)
                SetDefault(False)
                .InsertString("其中[f]为拉环钢筋抗拉强度，每个拉环按照两个截面计算，按照《混凝土结构设计规范》9.7.6规定[f] = 65N/mm", False)
                WriteUpNote("2", False)
                .InsertString("；", False)
                .InsertLineString("", False)
                SetRed_Color(False)
                Input(nFileNum, temp)
                .InsertString("所需要的水平钢梁与楼板压点的拉环最小直径 D=[", False)
                .InsertString(Format(Ru * 1000, "###0") + "×4/(3.1416×65×2)]", False)
                WriteUpNote("1/2", False)
                SetRed_Color(False)
                .InsertString("=" + Format(temp, "###0") + "mm", False)
                .InsertLineString("", False)
                SetDefault(False)
                .InsertString("水平钢梁与楼板压点的拉环一定要压在楼板下层钢筋下面，并要保证两侧30cm以上搭接长度。", False)
                .InsertLineString("", False)

            Else
                .InsertString("水平钢梁与楼板连接地锚螺栓计算如下(钢结构规范7.2)：", False)
                .InsertLineString("", False)

                WriteSpace(16, False)
                PowerBmp.Pow_InsertBmpFile(strPath + "BMP\LuoShuan.BMP", 100, 100, True, False)
                SetDefault(False)

                ' The ten values are read in this fixed order: bolt count K1, per-bolt tension Ru,
                ' per-bolt shear HRBwidth, diameter Tweidth, effective diameter temp1, shear
                ' strength bb, tensile strength N, shear capacity fg, tensile capacity Vg, and the
                ' left-hand side Nvg.
                Input(nFileNum, K1)
                Input(nFileNum, Ru)
                Input(nFileNum, HRBwidth)
                Input(nFileNum, Tweidth)
                Input(nFileNum, temp1)
                Input(nFileNum, bb)
                Input(nFileNum, N)
                Input(nFileNum, fg)
                Input(nFileNum, Vg)
                Input(nFileNum, Nvg)
                .InsertString("地锚螺栓数量n = ", False)
                .InsertString(Format(K1, "###0") + "个", False)
                .InsertLineString("", False)
                ' The total support force is rebuilt as Ru × K1 only for display. K1 = 2 and Ru =
                ' 5.5 print 11.000 kN, then "11.000/2=5.500kN" on the next line.
                WriteS_U_D("根据主梁剪力图可得最大支座力" + Format(Ru * K1, "###0.000") + "kN,由地锚螺栓承受，所以", True, False)
                WriteS_U_D("每个地锚螺栓承受的拉力 N&t& = " + Format(Ru * K1, "###0.000") + "/" + Format(K1, "###0") + "=" + Format(Ru, "###0.000") + "kN", True, False)
                WriteS_U_D("钢丝绳的拉力对水平杆产生轴压力R&U&cosθ,水平杆的轴压力由地锚螺栓的剪切力承受，所以", True, False)
                WriteS_U_D("每个地锚螺栓承受的剪力 N&v&=(R&U&cosθ)/n = " + Format(HRBwidth, "###0.000") + "kN", True, False)
                WriteS_U_D("每个地锚螺栓受剪面数目 n&v& = 1.0", True, False)
                .InsertString("每个地锚螺栓承受的直径 d", False)
                .InsertString(" =" + Format(Tweidth, "###0") + "mm", False)
                .InsertLineString("", False)
                .InsertString("每个地锚螺栓承受的直径 d", False)
                WriteDownNote("e", False)
                .InsertString(" =" + Format(temp1, "###0.00") + "mm", False)
                .InsertLineString("", False)
                .InsertString("地锚螺栓抗剪强度设计值 f", False)
                WriteDownNote("v", False)
                WriteUpNote("b", False)
                .InsertString(" =" + Format(bb, "###0.0") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("地锚螺栓抗拉强度设计值 f", False)
                WriteDownNote("t", False)
                WriteUpNote("b", False)
                .InsertString(" =" + Format(N, "###0.0") + "N/mm", False)
                WriteUpNote("2", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到", False)
                .InsertLineString("", False)
                .InsertString("每个地锚螺栓受剪承载力设计值 N", False)
                WriteDownNote("v", False)
                WriteUpNote("b", False)
                ' Shows 1.0 (the single shear plane stated above) × 3.1416 × d × d × f_v^b / 4.
                ' For example, d = 20 and bb = 140 print "1.0×3.1416×20×20×140.0/4=", and the
                ' value after "=" is fg from the file.
                .InsertString(" = 1.0×3.1416×" + Format(Tweidth, "###0"), False)
                .InsertString("×" + Format(Tweidth, "###0"), False)
                .InsertString("×" + Format(bb, "###0.0"), False)
                .InsertString("/4=" + Format(fg, "###0.000") + "kN", False)
                .InsertLineString("", False)
                .InsertString("每个地锚螺栓受拉承载力设计值 N", False)
                WriteDownNote("t", False)
                WriteUpNote("b", False)
                ' The tensile capacity uses the effective diameter temp1 with two decimals and the
                ' tensile strength N. Its result is the Vg field, not a product computed here.
                .InsertString(" = 3.1416×" + Format(temp1, "###0.00"), False)
                .InsertString("×" + Format(temp1, "###0.00"), False)
                .InsertString("×" + Format(N, "###0.0"), False)
                .InsertString("/4=" + Format(Vg, "###0.000") + "kN", False)
                .InsertLineString("", False)
                .InsertString("经过计算得到公式左边等于", False)
                .InsertString(Format(Nvg, "###0.000"), False)
                .InsertLineString("", False)
                ' Last field of the bolt branch. 1 means passed; anything else prints the failure
                ' message and clears gblnOpt.
                Input(nFileNum, Tag)
                If Tag = 1 Then
                    WriteW("每个地锚螺栓承载力计算满足要求!", True, True, False)
                Else
                    WriteW("每个地锚螺栓承载力计算不满足要求!", False, True, True)
                    gblnOpt = False
                End If


                .InsertLineString("", False)
                SetDefault(False)
            End If
        End With
    End Sub
#End Region

#Region "GetMainSection 获取主框架的面积或截面特性"
    ''' <summary>
    ''' 获取主框架的面积或截面特性
    ''' </summary>
    ''' <param name="Index">截面类别</param>
    ''' <param name="nSec">截面编号</param>
    ''' <param name="strD">截面名称</param>
    ''' <param name="Area">截面面积</param>
    ''' <param name="DD">直径</param>
    ''' <remarks></remarks>
    Private Sub GetMainFrameSection(ByVal Index As Integer, ByVal nSec As Integer, ByRef strD As String, ByRef Area As Single, ByRef DD As Integer)
        ' Index 0 selects rectangular tubes, 1 round tubes and 2 solid round bars. DD is 1 for
        ' both tube groups and the bar diameter for bars. A rectangular area is 2t(B+H) − 4t²: for
        ' 80×40×3, 2×3×120 − 36 = 684. An unmatched nSec leaves strD and Area as the caller passed
        ' them, though DD is still set to 1 for Index 0 or 1. An Index outside 0–2 leaves all
        ' three ByRef outputs unchanged.
        If Index = 0 Then
            Select Case nSec
                Case 0
                    strD = "80×40×3方钢管"
                    Area = 684
                Case 1
                    strD = "60×40×2.5方钢管"
                    Area = 475
                Case 2
                    strD = "60×30×3方钢管"
                    Area = 504
                Case 3
                    strD = "40×20×3方钢管"
                    Area = 324
                Case 4
                    strD = "30×20×3方钢管"
                    Area = 264
            End Select
            DD = 1
        ElseIf Index = 1 Then
            Select Case nSec
                Case 0
                    strD = "Φ48×3.5钢管"
                    ' Tube areas follow π/4 × (D² − (D − 2t)²). For Φ48×3.5 that is π/4 × (2304 −
                    ' 1681) = π/4 × 623 ≈ 489.30.
                    Area = 489.30304
                Case 1
                    strD = "Φ48×3.25钢管"
                    Area = 456.90536
                Case 2
                    strD = "Φ48×3.2钢管"
                    Area = 450.37872
                Case 3
                    strD = "Φ48×3.0钢管"
                    Area = 424.115
                Case 4
                    strD = "Φ51×3.0钢管"
                    Area = 452.38934
                Case 5
                    strD = "Φ48×2.9钢管"
                    Area = 410.8889
                Case 6
                    strD = "Φ48×2.8钢管"
                    Area = 397.59995
                Case 7
                    strD = "Φ48.3×3.6钢管"
                    Area = 505.54507
                Case 8
                    strD = "Φ48×2.7钢管"
                    Area = 384.2482
                Case 9
                    strD = "Φ48×2.6钢管"
                    Area = 370.8336
                Case 10
                    strD = "Φ48×2.5钢管"
                    Area = 357.35617
            End Select
            DD = 1
        ElseIf Index = 2 Then
            Select Case nSec
                Case 0
                    strD = "Φ22圆钢"
                    ' Bar areas follow π × d²/4. Φ22 gives π × 121 ≈ 380.13, and DD returns the
                    ' diameter 22 so callers can use it directly.
                    Area = 380.1327
                    DD = 22
                Case 1
                    strD = "Φ24圆钢"
                    Area = 452.38934
                    DD = 24
                Case 2
                    strD = "Φ25圆钢"
                    Area = 490.87384
                    DD = 25
                Case 3
                    strD = "Φ28圆钢"
                    Area = 615.75214
                    DD = 28
                Case 4
                    strD = "Φ30圆钢"
                    Area = 706.85834
                    DD = 30
            End Select
        End If

    End Sub
#End Region

End Class
