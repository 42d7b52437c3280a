Partial Public Class clsConcreteOutPut
    Inherits ClsBK

    ''' <summary>
    ''' Places the formula and table bitmaps and the symbol glyphs into the document.
    ''' </summary>
    Private PowerBmp As New InsertBmp
    Private strDataPath As String
    Private strBmpPath As String
    Private DJSGtem As Integer    '独基身高
    Private strFileName As String '基础名称
    Private strPara As String '基础参数
    ''' <summary>
    ''' Form reference stored by show. Each writer selects its content from this form's Name,
    ''' upper-cased, so it must be set before any report method runs. It also stays in use for every
    ''' later Select during the same write.
    ''' </summary>
    Dim mclsForm As Object

    ''' <summary>
    ''' clsForm is late-bound and must expose Name. strCFG_Path is the folder of the formula and
    ''' table bitmaps and is joined directly to file names, so it must end with a path separator.
    ''' </summary>
    Sub show(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)


        ' The bitmap folder is kept in a field because formula and table images are inserted deep
        ' inside the writers, long after show has returned control to WriteConcreteCalcu.
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        ' Must be assigned before WriteConcreteCalcu is called. Every writer reads mclsForm.Name
        ' late-bound, so a form object that is Nothing here fails on the first Name access.
        mclsForm = clsForm
        ' Runs the whole write at once. Routing, calculation and report output all happen inside
        ' this call, and results are stored under the shared results key as they are computed.
        WriteConcreteCalcu()
    End Sub

    ''' <summary>
    ''' The plain mix-design form writes its whole report in WriteCommonConBook, including its own
    ''' title. The pumping and batching forms get title, formulas, parameters and results in that
    ''' order. Any other form name writes nothing.
    ''' </summary>
    Private Sub WriteConcreteCalcu()
        ' The form name is matched upper-cased, so the comparison ignores case.
        Select Case UCase(mclsForm.Name)
            Case "FRMPHBCOMMON"
                WriteCommonConBook()
            ' The pumping and batching names match here but do nothing. Their report is written by
            ' the If that follows, so this Select routes only the mix-design form.
            Case "FRMBSCONCRETE"
            Case "FRMTLLCONCRETE"
        End Select

        ' The four calls append to the document in sequence, so their order is the order of the
        ' report: title, section one formulas, section two parameters, section three results.
        ' Concrete_Output also stores the results key, so the stored result for these forms exists
        ' only after the full report has been written.
        If UCase(mclsForm.Name) = "FRMBSCONCRETE" Or UCase(mclsForm.Name) = "FRMTLLCONCRETE" Then
            Call Concrete_Title()

            Call Concrete_Equation()

            Call Concrete_Parameter()

            Call Concrete_Output()
        End If
    End Sub

#Region "写计算书--标题"
    '***************************************************************** 
    '函数名    :Concrete_Title
    '参数      :
    '主要功能  :标题
    '返回值    :无
    '******************************************************************
    Private Sub Concrete_Title()

        Select Case UCase(mclsForm.Name)
            ' Two numeric flags choose the mix-design title. With neither set, the fly-ash flag
            ' picks the ordinary or fly-ash title. Impermeable alone gives the impermeable title,
            ' and lightweight alone gives the lightweight title. Each flag goes through CDbl, so
            ' stored text that is not numeric raises a conversion error.
            Case "FRMPHBCOMMON"
                ' When both the impermeable and lightweight flags are 1, no branch matches and no
                ' title is written.
                If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) <> 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) <> 1 Then
                    ' Any fly-ash flag value other than exactly 1, including 0 or 2, gives the
                    ' ordinary title.
                    If CDbl(Data.getdata(Data.FindValue("是否掺粉煤灰", ""))) <> 1 Then
                        WriteT1("普通水泥混凝土配合比书", False)
                    Else
                        WriteT1("掺粉煤灰混凝土配合比计算书", False)
                    End If
                ElseIf CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) <> 1 Then
                    WriteT1("抗渗混凝土配合比计算书", False)
                ElseIf CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) <> 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) = 1 Then
                    WriteT1("轻集料混凝土配合比计算书", False)
                End If
            ' The pumping and batching titles are fixed strings. No stored data is read for them.
            Case "FRMBSCONCRETE"
                WriteT1("泵送混凝土现浇施工计算书", False)
            Case "FRMTLLCONCRETE"
                WriteT1("混凝土投料量计算书", False)
        End Select


    End Sub
#End Region


    ''' <summary>
    ''' Calculates the ordinary or fly-ash mix design, stores the results under the results key, and
    ''' then writes the report by reading them back. What is printed is therefore exactly what was
    ''' stored.
    ''' </summary>
    Private Sub WriteCommonConBook()
        Dim in_str As String 'in字符串
        Dim T_as As String
        Dim out_str As String

        ' Cement 28-day strength fce in N/mm². It comes from the measured value when that is
        ' nonzero, and otherwise from the cement grade text. It is stored as field 2.
        Dim fc As Double '水泥28d抗压强度
        Dim fc_k As Double '混凝土立方体抗压强度标准值
        ' Target mix strength fcu,0, stored as field 1 and reprinted from there in the report.
        Dim fc_0 As Double '混凝土的配制强度
        Dim frictionc As Integer '混凝土外加剂

        Dim c_difference As Double '混凝土标准差的取值
        Dim Coarse_aggre_size As Double '混凝土粗骨料最大粒径
        Dim Dryness As String '混凝土干稠性
        Dim sLSD As String '混凝土坍落度
        Dim cement_bulk_density As Double '水泥密度
        Dim air_cont As Double '混凝土含气率
        Dim coarse_aggre_assu_dens As Double '粗骨料表观密度
        Dim fine_aggre_assu_dens As Double '细骨料表观密度
        Dim flash_aggre_assu_dens As Double '粉煤灰密度
        Dim flash As String '粉煤灰类型

        Dim cement_flash As Boolean '是否掺粉煤灰

        Dim Cement_standard As Long
        Dim air_water As Boolean '掺引气剂
        Dim gravel_bool As Boolean
        Dim reduce_R As Double '外加剂的减水率
        Dim wf_Replace As Double '混凝土粉煤灰取代率
        Dim cal_type As Integer '粉煤灰取代率方式
        Dim Aggregate_cal_type As Integer '粗细骨料计算方式
        Dim cc_assu_dens As Double '混凝土拌和物假定密度
        Dim Max_wc_rate As Double '混凝土最大水灰比
        Dim Min_c_per As Double '混凝土最小水泥用量限制
        Dim Sa_per As Integer '用户控制砂率
        Dim W_per As Double  '用户控制用水量
        Dim C_per As Double  '用户控制水泥用量
        Dim wc_per As Double  '用户控制水灰比
        Dim seepage As String '抗渗

        ' Working W/C. It starts as the formula value and is lowered by the frost, impermeability
        ' and user caps before any override dialog. The final value is stored as field 3.
        Dim wc_rate As Double '水灰比
        Dim wc_rate_1 As Double
        ' Frost W/C limit from the table. It stays 0 when the frost flag is not 1, and it is
        ' stored as field 17 either way.
        Dim wc_max As Double
        ' Impermeability W/C limit from the table. It stays 0 when the impermeability flag is not
        ' 1, and it is stored as field 18.
        Dim seepage_rate As Double
        Dim str_fc As String '混凝土设计强度
        Dim str_c As String  '水泥标号
        Dim str_sa As String '砂类型
        Dim str_c_t As String '水泥type
        Dim g_str As String '石子type
        ' Sand rate held as a percent, for example 35 for 35%. Every formula that uses it divides
        ' by 100.
        Dim sand_rate As Double '砂率
        Dim c_in As Double '水泥用量
        Dim f_out As Double '粉煤灰量

        Dim p_wate_zx As Double '混凝土砼配比-水
        Dim p_cement As Double '混凝土砼配比-水泥用量(kg/m3)
        Dim p_cement_zx As Double
        Dim result_coarse_aggre As Double '石子用量
        Dim result_sa As Double '砂子用量
        Dim result_coarse_aggre_zx As Double '石子用量
        Dim result_sa_zx As Double '砂子用量

        Dim hunningtu_density As Double '混凝土密度
        Dim estimate_rate As Double '校正系数

        Dim flash_rate As Double
        Dim Z_cement_1 As Double
        Dim Z_coarse_aggre_1 As Double
        Dim Z_flash_1 As Double
        Dim Z_sa_1 As Double
        Dim Z_wate_1 As Double
        Dim Z_c_s_rate As Double '粉煤灰超量系数
        Dim coarse_aggre_water_rate As Double  '粗骨料含水率
        Dim sa_water_rate As Double  '砂子含水率

        Dim f_m As Double
        Dim WriteWill_2_bool As Boolean

        '获取字符串
        seepage = ""
        ' Grade text such as C30. It supplies fcu,k through Mid and also keys the
        ' replacement-rate, excess-factor and impermeability tables, so its exact form matters in
        ' four places.
        str_fc = Data.getdata(Data.FindValue("混凝土设计强度", ""))
        ' Cement grade text. It keys the replacement-rate table and is the source of the fallback
        ' fce when no measured strength is entered.
        str_c = Data.getdata(Data.FindValue("水泥标号", ""))
        ' Sand type is compared with the exact fine-sand and coarse-sand literals, without Trim.
        ' Any other text, including those words with extra spaces, is treated as medium sand.
        str_sa = Data.getdata(Data.FindValue("砂类型", ""))
        str_c_t = Data.getdata(Data.FindValue("水泥类型", ""))
        ' Coarse aggregate type. The calculation compares it after Trim with the crushed-stone
        ' literal, and anything else uses the other coefficient pair and the True branch of the
        ' water and sand tables.
        g_str = Data.getdata(Data.FindValue("石子类型", ""))


        ' σ in N/mm². With the example σ = 5 it adds 1.645 × 5 = 8.225 to fcu,k, giving the target
        ' strength.
        c_difference = c2dbl(Data.getdata(Data.FindValue("标准差取值", ""))) '标准差
        ' Reads the two characters after the first, so a grade like "C30" gives 30. Only a
        ' one-character prefix followed by a two-digit number is read correctly.
        fc_k = Mid(str_fc, 2, 2)
        ' Maximum aggregate size in mm. It is a key of both the water table and the sand-rate
        ' table, so both lookups change together when it changes.
        Coarse_aggre_size = Data.getdata(Data.FindValue("石子最大粒径", "")) '粒径
        ' Consistency class text passed to the water table. The report compares the same stored
        ' text with the plastic-concrete literal to choose between slump and Vebe wording.
        Dryness = Data.getdata(Data.FindValue("混凝土干朔性", ""))
        ' Slump or Vebe value. CDbl rejects non-numeric text before the value reaches the water
        ' table as its third key.
        sLSD = CDbl(Data.getdata(Data.FindValue("坍落度", "")))
        ' Cement density in kg/m³. It divides the cement mass both in the volume method and in the
        ' fly-ash sand correction, so it must be nonzero whenever either runs.
        cement_bulk_density = Data.getdata(Data.FindValue("水泥密度", ""))
        air_cont = Data.getdata(Data.FindValue("混凝土含气率", ""))
        ' Coarse and fine apparent densities both appear in the denominator of the volume-method
        ' sand formula. Only the fine density is used again, to convert the fly-ash volume change
        ' back into sand mass.
        coarse_aggre_assu_dens = Data.getdata(Data.FindValue("粗骨料表观密度", ""))
        fine_aggre_assu_dens = Data.getdata(Data.FindValue("细骨料表观密度", ""))
        ' Fly-ash density in kg/m³. It is read even without fly ash, is used only in the sand
        ' correction, and is stored as field 15 so the report can print it.
        flash_aggre_assu_dens = Data.getdata(Data.FindValue("粉煤灰密度", ""))
        ' Fly-ash class. Together with the grade text it keys the excess-factor table.
        flash = Data.getdata(Data.FindValue("粉煤灰类型", ""))

        ' The flag is stored as numeric text. "1" converts to True and "0" to False.
        cement_flash = Data.getdata(Data.FindValue("是否掺粉煤灰", ""))

        ' Frost grade code. It is the first key of the frost W/C table, and the report turns it
        ' into an F-grade label.
        Cement_standard = Data.getdata(Data.FindValue("混凝土抗冻等级", ""))
        ' Air-entrainer flag. It is the second key of the frost W/C table and is also printed in
        ' the frost paragraph.
        air_water = Data.getdata(Data.FindValue("掺引气剂", ""))
        reduce_R = Data.getdata(Data.FindValue("外加剂的减水率", "")) '外加剂的减水率
        wf_Replace = Data.getdata(Data.FindValue("混凝土粉煤灰取代率", ""))
        ' Selects the source of the fly-ash replacement rate: 0 uses the table, and any other
        ' value uses wf_Replace as entered.
        cal_type = Data.getdata(Data.FindValue("粉煤灰取代率方式", ""))
        ' 0 selects the volume method for the aggregates, and any other value selects the weight
        ' method. The report re-reads this key to choose matching formula images and symbol lists.
        Aggregate_cal_type = Data.getdata(Data.FindValue("粗细骨料计算方式", ""))
        ' Assumed fresh density in kg/m³. Only the weight method uses it.
        cc_assu_dens = Data.getdata(Data.FindValue("混凝土拌和物假定密度", ""))
        ' User maximum W/C, applied through Min after the frost and impermeability caps. Example:
        ' a capped 0.50 with a maximum of 0.60 keeps 0.50. The maximum has to be positive, because
        ' the final W/C divides the water.
        Max_wc_rate = Data.getdata(Data.FindValue("混凝土最大水灰比", ""))
        ' User minimum cement in kg, applied through Max after the impermeability minimum of 320.
        ' Example: 295.2 computed with a minimum of 300 gives 300.
        Min_c_per = Data.getdata(Data.FindValue("混凝土最小水泥用量", ""))
        ' The four user-control values act only as switches. A nonzero value opens the matching
        ' override dialog, and their magnitudes never enter any formula.
        Sa_per = Data.getdata(Data.FindValue("用户控制砂率", ""))
        W_per = Data.getdata(Data.FindValue("用户控制用水量", ""))
        C_per = Data.getdata(Data.FindValue("用户控制水泥用量", ""))
        wc_per = Data.getdata(Data.FindValue("用户控制水灰比", ""))
        frictionc = Data.getdata(Data.FindValue("混凝土外加剂", ""))
        ' With no admixture selected, the stored reduction rate is ignored, so the table water is
        ' used unreduced.
        If frictionc = 0 Then
            reduce_R = 0
        End If
        ' The impermeability grade is read under the same flag that later calls the impermeability
        ' table. So seepage is set whenever that table uses it, and it stays empty otherwise.
        If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 Then
            seepage = Data.getdata(Data.FindValue("抗渗等级1", ""))
        End If
        '计算结果
        fc_0 = fc_k + 1.645 * c_difference
        ' At this point fcu,0 = fcu,k + 1.645σ has been set. Example: 30 + 1.645 × 5 = 38.225.
        fc = Data.getdata(Data.FindValue("水泥28d抗压强度实测值", ""))

        ' A measured 28-day strength of 0 means none was entered, so the strength is derived from
        ' the cement grade text scaled by 1.13. The grade text minus its last character must be
        ' numeric. Example: a grade of 42.5 plus one suffix character gives 1.13 × 42.5 = 48.025.
        ' An empty grade makes Left fail with a negative length.
        If fc = 0 Then
            fc = 1.13 * c2dbl(Left(str_c, Len(str_c) - 1))
        End If


        '计算水灰比
        If Trim(g_str) = "碎石" Then
            ' Crushed stone: W/C = 0.46·fce / (fcu,0 + 0.46·0.07·fce). Example: fce = 48.03 and
            ' fcu,0 = 38.225 give 22.094 / 39.772 ≈ 0.556.
            wc_rate_1 = 0.46 * fc / (fc_0 + 0.46 * 0.07 * fc)
        Else
            ' Any coarse aggregate other than crushed stone uses 0.48 and 0.33. Example: 23.054 /
            ' (38.225 + 7.608) ≈ 0.503.
            wc_rate_1 = 0.48 * fc / (fc_0 + 0.48 * 0.33 * fc)
        End If
        ' The uncapped formula value is kept and stored as field 16, because the report prints it
        ' next to the final W/C in field 3.
        wc_rate = wc_rate_1

        ' The frost cap applies only when the flag equals 1 numerically. It can only lower W/C.
        ' Example: formula 0.556 with a table limit of 0.50 gives 0.50, and a limit of 0.60 leaves
        ' 0.556.
        If CDbl(Data.getdata(Data.FindValue("抗冻混凝土", ""))) = 1 Then
            wc_max = yTable.getKDMaxSHB(Cement_standard, air_water)
            ' A table result of 1 means the frost grade sets no W/C limit, and the report prints
            ' that case as no limit.
            If wc_max <> 1 Then
                If wc_rate > wc_max Then
                    wc_rate = wc_max
                End If
            End If
        End If
        ' The impermeability limit depends on the grade text and the impermeability grade. Like
        ' the frost cap it only lowers W/C. Example: a limit of 0.55 leaves a frost-capped 0.50
        ' unchanged.
        If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 Then
            seepage_rate = yTable.getMaxKsSHB(str_fc, seepage)
            If wc_rate > seepage_rate Then
                wc_rate = seepage_rate
            End If
        End If

        ' The frost and impermeability caps above are applied before the user maximum. The
        ' override dialog below shows the capped value, and whatever it returns is taken without
        ' further limits.
        wc_rate = Min(wc_rate, Max_wc_rate)
        ' A nonzero control flag opens a dialog prefilled with the current value. The dialog
        ' answers through gstrReturnVal, and an empty string keeps the computed value. The mode
        ' number passed selects the quantity: 4 W/C, 1 sand rate, 2 water, 3 cement, as used in
        ' this method.
        If Not (wc_per = 0) Then
            frmSaLv.ShowMe(wc_rate, 4)
            If gstrReturnVal <> "" Then
                ' gstrReturnVal is a shared global written by the dialog. It is read immediately
                ' after each ShowMe, before the next dialog can overwrite it, and its text
                ' converts to Double on assignment.
                wc_rate = gstrReturnVal
            End If
        End If

        '计算砂率-------------------------------------------------
        gravel_bool = IIf(Trim(g_str) = "碎石", False, True)

        ' gravel_bool is False for crushed stone and True for anything else. The water and sand
        ' tables are keyed on it.
        p_wate_zx = yTable.getWaterWeight(gravel_bool, Coarse_aggre_size, sLSD, Dryness)
        ' Fine sand adds 7.5 kg of water to the table value and coarse sand removes 7.5 kg. Any
        ' other sand type keeps the table value.
        If str_sa = "细砂" Then
            p_wate_zx = p_wate_zx + 7.5
            ' getFitSa returns two comma-separated sand rates. Fine sand takes the first and
            ' coarse sand the second. Medium sand at 248 takes their mean, so "30,35" gives 32.5.
            ' The lookup uses the final W/C, so the W/C steps must finish before this point.
            sand_rate = Val(GetSubStr(yTable.getFitSa(gravel_bool, Coarse_aggre_size, wc_rate), 1, ","))
        ElseIf str_sa = "粗砂" Then
            p_wate_zx = p_wate_zx - 7.5
            ' Coarse sand takes the second table entry. In the "30,35" example that is 35, while
            ' fine sand would take 30.
            sand_rate = Val(GetSubStr(yTable.getFitSa(gravel_bool, Coarse_aggre_size, wc_rate), 2, ","))
        Else
            ' For medium or any other sand, getFitSa is called twice with identical arguments,
            ' once for each entry. The average is valid only because both calls return the same
            ' pair.
            sand_rate = (Val(GetSubStr(yTable.getFitSa(gravel_bool, Coarse_aggre_size, wc_rate), 1, ",")) + Val(GetSubStr(yTable.getFitSa(gravel_bool, Coarse_aggre_size, wc_rate), 2, ","))) / 2
        End If

        ' The sand-rate override comes after the table lookup. It therefore replaces the fine,
        ' coarse or averaged value, whichever was chosen.
        If Not (Sa_per = 0) Then
            frmSaLv.ShowMe(sand_rate, 1)
            If gstrReturnVal <> "" Then
                ' The entered sand rate is taken as a percent, like the table value. Entering 0.35
                ' instead of 35 would make the aggregate formulas treat it as 0.35%.
                sand_rate = gstrReturnVal
            End If
        End If
        ' The admixture reduction is applied after the sand-type adjustment and before the W/C
        ' range test and any override. reduce_R is a fraction, not a percent. Example: 205 kg with
        ' 0.2 gives 164 kg.
        p_wate_zx = p_wate_zx * (1 - reduce_R)

        ' The water tables apply only for W/C between 0.40 and 0.80. Outside that range the water
        ' comes from the entry dialog and replaces the reduced value entirely. If the dialog
        ' returns empty, the table value stays. The water override at 267 is offered only inside
        ' the range.
        If wc_rate < 0.4 Or wc_rate > 0.8 Then
            ' ShowDialog blocks until the water-entry form closes. Its answer arrives through the
            ' same global used by the override dialogs.
            frmYongSL.ShowDialog()
            If gstrReturnVal <> "" Then
                p_wate_zx = gstrReturnVal
            Else
                WriteWill_2_bool = False
            End If
        Else
            ' Inside the table range, the water override replaces the already reduced table value,
            ' so an entered figure is used as the final water with no further reduction.
            If Not (W_per = 0) Then
                frmSaLv.ShowMe(p_wate_zx, 2)
                If gstrReturnVal <> "" Then
                    p_wate_zx = gstrReturnVal
                End If
            End If
        End If

        ' The impermeable-concrete sand rate is clamped to 35–45% after the user override, so an
        ' entered value outside that range is pulled back into it.
        If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 Then
            ' Example: a table sand rate of 32.5 is raised to 35, and an entered 48 is lowered to
            ' 45. Values between 35 and 45 pass unchanged.
            If sand_rate < 35 Then
                sand_rate = 35
            ElseIf sand_rate > 45 Then
                sand_rate = 45
            End If
        End If

        '计算水泥用量
        p_cement_zx = p_wate_zx / wc_rate
        ' p_cement_zx keeps the plain water/W/C result for field 19, and p_cement collects the
        ' limits and overrides. Example: 164 / 0.556 ≈ 295.0 kg.
        p_cement = p_cement_zx
        ' Impermeable concrete needs at least 320 kg. The general minimum is applied after it, and
        ' a user override comes last without any limit.
        If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 Then
            ' Example: 295.2 kg is raised to 320 kg. The general minimum then applies to 320, so a
            ' minimum below 320 has no effect on impermeable concrete.
            If p_cement < 320 Then
                p_cement = 320
            End If
        End If
        ' Max keeps the larger of the current cement and the user minimum. Example: 320 against
        ' 300 stays 320.
        p_cement = Max(p_cement, Min_c_per) '混凝土最小水泥用量限制
        If Not (C_per = 0) Then
            frmSaLv.ShowMe(p_cement, 3)
            If gstrReturnVal <> "" Then
                p_cement = gstrReturnVal
            End If
        End If


        If Aggregate_cal_type = 0 Then
            ' Volume method. The space left for aggregate is 1 − 0.01·α − mc/ρc − mw/1000 m³, with
            ' air as a percent and water at 1000 kg/m³. Sand follows from solving ms/ρs + mg/ρg =
            ' V together with mg = ms·(1 − β)/β. Example: α = 1, mc = 295.2, ρc = 3100, mw = 164,
            ' ρg = 2700, ρs = 2650 and β = 35% give V = 0.7308. Then ms = 0.7308 × 2700 × 2650 ×
            ' 0.35 / (2700 × 0.35 + 0.65 × 2650) ≈ 686.1 kg.
            result_sa_zx = (1 - 0.01 * air_cont - p_cement / cement_bulk_density - p_wate_zx / 1000) * (coarse_aggre_assu_dens * fine_aggre_assu_dens) * (sand_rate / 100) / (coarse_aggre_assu_dens * (sand_rate / 100) + (1 - sand_rate / 100) * fine_aggre_assu_dens)
            ' Stone is derived from sand through the sand ratio, so sand_rate must be nonzero.
            ' Continuing the example: 686.1 × 0.65 / 0.35 ≈ 1274.2 kg, and the two volumes add
            ' back to 0.7308 m³.
            result_coarse_aggre_zx = result_sa_zx * (1 - sand_rate / 100) / (sand_rate / 100)
        Else
            ' Weight method. Everything the assumed mix density leaves after cement and water is
            ' aggregate, split by the sand rate. Example: (2400 − 295.2 − 164) × 0.35 ≈ 679.3 kg
            ' sand, and the remaining 1261.5 kg is stone.
            result_sa_zx = (cc_assu_dens - p_cement - p_wate_zx) * (sand_rate / 100)
            result_coarse_aggre_zx = cc_assu_dens - p_cement - p_wate_zx - result_sa_zx
        End If

        ' All fly-ash results stay 0 when no fly ash is used, and the stored layout keeps those
        ' positions anyway.
        If cement_flash = True Then
            ' Example: with cal_type 0 the table supplies the percent from grade, cement grade and
            ' cement type. With cal_type 1 and wf_Replace = 15, the rate is 15 directly.
            If cal_type = 0 Then
                flash_rate = yTable.getPer(str_fc, str_c, str_c_t) '粉煤灰取代率
            Else
                flash_rate = wf_Replace '自定义
            End If

            ' The replacement rate is a percent. Example: 295.2 × (1 − 15/100) ≈ 250.9 kg cement
            ' remains.
            c_in = p_cement * (1 - flash_rate / 100)

            Z_c_s_rate = yTable.getParam(flash, str_fc) '粉煤灰超量系数
            ' More fly ash goes in than the cement removed, scaled by the excess factor. Example:
            ' 1.3 × (295.2 − 250.9) ≈ 57.6 kg.
            f_out = Z_c_s_rate * (p_cement - c_in) '粉煤灰掺量
            ' Fly-ash sand correction. The paste volume gained by swapping cement for a larger
            ' mass of fly ash, (mc/ρc + mf/ρf − mc0/ρc), is taken out of the sand at sand density.
            ' Stone is left unchanged. Example: mc = 250.9, mf = 57.6, ρf = 2200 and mc0 = 295.2
            ' give 0.0809 + 0.0262 − 0.0952 = 0.0119 m³. That volume × 2650 ≈ 31.5 kg, so sand
            ' drops from 686.1 to about 654.6 kg.
            result_sa = result_sa_zx - (c_in / cement_bulk_density + f_out / flash_aggre_assu_dens - p_cement / cement_bulk_density) * fine_aggre_assu_dens
            ' Only sand is corrected for fly ash, so the fly-ash stone is a copy of the base
            ' stone.
            result_coarse_aggre = result_coarse_aggre_zx
        End If

        '生成字符串
        out_str = "计算结果"

        ' The result is stored as one comma-joined string, and every later read picks values by
        ' 1-based position. The positions are: 1 fcu,0, 2 fce, 3 final W/C, 4 water, 5 sand rate
        ' %, 6 fly-ash-mix cement, 7 fly-ash-mix stone, 8 fly-ash-mix sand, 9 fly ash, 10 cement,
        ' 11 replacement %, 12 excess factor, 13 base stone, 14 base sand, 15 fly-ash density, 16
        ' formula W/C, 17 frost W/C limit, 18 impermeability W/C limit, 19 water/W/C cement, 20
        ' water-reduction fraction. Inserting or reordering values shifts every reader, so new
        ' values belong at the end. Without fly ash, fields 6–9, 11 and 12 stay 0. Each number is
        ' formatted with the current culture, and the layout relies on no value text containing a
        ' comma.
        Data.SetValue(out_str, fc_0 & "," & fc & "," & wc_rate & "," & p_wate_zx & "," & sand_rate & "," & c_in & "," & result_coarse_aggre & "," & result_sa & "," & f_out & "," & p_cement & "," & flash_rate & "," & Z_c_s_rate & "," & result_coarse_aggre_zx & "," & result_sa_zx & "," & flash_aggre_assu_dens & "," & wc_rate_1 & "," & wc_max & "," & seepage_rate & "," & p_cement_zx & "," & reduce_R, "")


        ' The aggregate method and fly-ash flag are read again from the store. The report below
        ' chooses its sections from these values, and they are read from the same keys as at the
        ' start.
        Aggregate_cal_type = Data.getdata(Data.FindValue("粗细骨料计算方式", ""))
        cement_flash = Data.getdata(Data.FindValue("是否掺粉煤灰", ""))


        ' From here the report reads the stored string rather than the locals, so every printed
        ' field index must match the layout written above.
        in_str = Data.getdata(Data.FindValue("计算结果", ""))
        ' The report starts immediately after the results are stored, so every number printed
        ' below comes from the text just saved rather than from a separate run.
        WriteT1("普通水泥混凝土配合比书", False)
        Call InsertLineStringEx("", False)
        ' Across this report, indentation width 4 usually precedes section headings, 8 body lines,
        ' 12 to 18 symbol definitions, and 25 centred formulas.
        Call WriteSpaceEx(4, False)


        InsertLineStringEx("依据<<普通混凝土配合比设计规程>>(JGJ55-2000)(J64-2000)以及<<建筑施工计算手册>>", False)
        Call WriteSpaceEx(4, False)


        '第一部分

        Call WriteT2("一. 混凝土配制强度计算:", False)
        Call WriteSpaceEx(8, False)
        InsertLineStringEx("混凝土配制强度应按下式计算：", False)
        WriteSpaceEx(25, False)
        ' Formulas are assembled piece by piece. InsertStringEx continues the current line,
        ' WriteDownNote and WriteUpNote add lowered and raised text such as cu,0 or the squared
        ' unit, and InsertLineStringEx ends the line.
        InsertStringEx("f", False)
        Call WriteDownNote("cu,0", False)
        InsertStringEx("≥f", False)
        Call WriteDownNote("cu,k", False)
        InsertStringEx("+1.645σ", False)
        InsertLineStringEx("", False)

        Call WriteSpaceEx(8, False)

        InsertStringEx("其中:  ", False)
        InsertStringEx("σ──混凝土强度标准差(N/mm", False)
        Call WriteUpNote("2", False)
        InsertStringEx(")。取", False)
        InsertStringEx("σ=" & Data.getdata(Data.FindValue("标准差取值", "")) & "(N/mm", False)
        Call WriteUpNote("2", False)
        InsertLineStringEx(")；", False)
        Call WriteSpaceEx(15, False)
        InsertStringEx("f", False)
        Call WriteDownNote("cu,0", False)
        InsertStringEx("──混凝土配制强度(N/mm", False)
        Call WriteUpNote("2", False)
        InsertLineStringEx(")；", False)
        Call WriteSpaceEx(15, False)
        InsertStringEx("f", False)
        Call WriteDownNote("cu,k", False)
        InsertStringEx("──混凝土立方体抗压强度标准值(N/mm", False)
        Call WriteUpNote("2", False)
        InsertStringEx("),取f", False)
        Call WriteDownNote("cu,k", False)
        ' The grade is printed with the same Mid(…, 2, 2) the calculation used, so the printed
        ' fcu,k matches the value that produced field 1.
        InsertStringEx("=" & Mid(Data.getdata(Data.FindValue("混凝土设计强度", "")), 2, 2) & "(N/mm", False)
        Call WriteUpNote("2", False)
        InsertLineStringEx(")；", False)
        Call WriteSpaceEx(8, False)
        InsertStringEx("经过计算得：f", False)
        Call WriteDownNote("cu,0", False)
        InsertStringEx("=" & Mid(Data.getdata(Data.FindValue("混凝土设计强度", "")), 2, 2) & "+1.645×", False)
        ' fcu,0 is printed from field 1 rounded to two decimals, while σ is printed as stored.
        InsertStringEx("" & Data.getdata(Data.FindValue("标准差取值", "")) & "=" & Format(c2dbl(GetSubStr(in_str, 1, ",")), "0.00") & "(N/mm", False)
        Call WriteUpNote("2", False)
        InsertLineStringEx(")。", False)
        Call WriteSpaceEx(4, False)

        Call WriteT2("二. 水灰比计算:", False)

        Call WriteSpaceEx(8, False)

        InsertLineStringEx("混凝土水灰比按下式计算：", False)

        Call WriteSpaceEx(25, False)


        ' Formula and table images are joined to strBmpPath, while the symbol glyphs below use the
        ' application folder. The two groups of files live in different folders.
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.0.bmp", 100, 100, True, False)

        WriteSpaceEx(8, False)
        InsertStringEx("其中:  ", False)
        ' The regression-coefficient symbol is a glyph from InsertLaDing followed by the a or b
        ' lowered text. The same pattern repeats wherever a or b is named.
        PowerBmp.InsertLaDing(app.path + "/", 1, False)
        Call WriteDownNote("a", False)
        InsertStringEx(",", False)
        PowerBmp.InsertLaDing(app.path + "/", 1, False)
        Call WriteDownNote("b", False)


        ' The coefficients printed in each branch are the literals used in the W/C calculation,
        ' 0.46/0.07 and 0.48/0.33, so a change to either formula has to be mirrored here.
        If Data.getdata(Data.FindValue("石子类型", "")) = "碎石" Then
            InsertStringEx("──回归系数，由于粗骨料为碎石,根据规程查表取 ", False)
            PowerBmp.InsertLaDing(app.path + "/", 1, False)
            Call WriteDownNote("a", False)
            InsertStringEx("=0.46,取", False)
            PowerBmp.InsertLaDing(app.path + "/", 1, False)
            Call WriteDownNote("b", False)
            InsertLineStringEx("＝0.07；", False)
        Else
            InsertStringEx("──回归系数，由于粗骨料为卵石,根据规程查表取 ", False)
            PowerBmp.InsertLaDing(app.path + "/", 1, False)
            Call WriteDownNote("a", False)
            InsertStringEx("=0.48,取", False)
            PowerBmp.InsertLaDing(app.path + "/", 1, False)
            Call WriteDownNote("b", False)
            InsertLineStringEx("＝0.33；", False)
        End If

        WriteSpaceEx(15, False)

        InsertStringEx("f", False)
        Call WriteDownNote("ce", False)
        ' Field 2 holds either the measured strength or the grade-based value, and it is printed
        ' under the same heading in both cases.
        InsertStringEx("──水泥28d抗压强度实测值,取" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & "(N/mm", False)
        Call WriteUpNote("2", False)
        InsertLineStringEx(")；", False)
        Call WriteSpaceEx(8, False)
        If Data.getdata(Data.FindValue("石子类型", "")) = "碎石" Then
            ' The substitution rebuilds the formula from fields 1 and 2 rounded to two decimals.
            ' The result shown is field 16, computed from unrounded values, so hand-checking the
            ' printed operands can differ in the last digit.
            InsertStringEx("经过计算得：W/C=0.46×" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & "/(" & Format(c2dbl(GetSubStr(in_str, 1, ",")), "0.00") & "+", False)
            InsertStringEx("0.46×0.07×" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & ")", False)
            ' Prints field 16, the uncapped formula W/C. The value actually used is printed later
            ' from field 3.
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 16, ",")), "0.00") & "。", False)
        Else
            InsertStringEx("经过计算得：W/C=0.48×" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & "/(" & Format(c2dbl(GetSubStr(in_str, 1, ",")), "0.00") & "+", False)
            InsertStringEx("0.48×0.33×" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & ")", False)
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 16, ",")), "0.00") & "。", False)
        End If

        ' Printed only under the impermeability flag, which is also the only case in which field
        ' 18 was filled. Otherwise field 18 is 0.
        If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 Then
            Call WriteSpaceEx(8, False)


            InsertLineStringEx("抗渗混凝土除了满足上式以外，还应该满足下表：", False)

            Call WriteSpaceEx(8, False)
            ' Impermeability table image. The value actually used came from getMaxKsSHB with the
            ' grade and impermeability grade printed on the next lines.
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.12.bmp", 100, 100, True, False)
            Call WriteSpaceEx(8, False)
            InsertStringEx("由于抗渗等级为" & Data.getdata(Data.FindValue("抗渗等级1", "")), False)
            InsertStringEx("，采用" & Data.getdata(Data.FindValue("混凝土设计强度", "")), False)
            InsertLineStringEx("混凝土，所以查表取最大水灰比 W/C=" & Format(c2dbl(GetSubStr(in_str, 18, ",")), "0.00") & "。", False)
        End If
        If CDbl(Data.getdata(Data.FindValue("抗冻混凝土", ""))) = 1 Then
            Call WriteSpaceEx(8, False)


            InsertLineStringEx("抗冻混凝土除了满足上式以外，还应该满足下表：", False)

            Call WriteSpaceEx(8, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.14.bmp", 100, 100, True, False)
            Call WriteSpaceEx(8, False)
            ' The frost code is printed as a grade label: 0 as F50, 1 as F100, and any other
            ' number as F150 and above.
            If CDbl(Data.getdata(Data.FindValue("混凝土抗冻等级", ""))) = 0 Then
                InsertStringEx("由于抗冻等级为 F50", False)
            ElseIf CDbl(Data.getdata(Data.FindValue("混凝土抗冻等级", ""))) = 1 Then
                InsertStringEx("由于抗冻等级为 F100", False)
            Else
                InsertStringEx("由于抗冻等级为 F150及以上", False)
            End If
            ' CBool converts the stored flag text, so it must be numeric or True/False text.
            ' Nonzero numbers read as with an air entrainer.
            InsertStringEx("," & IIf(CBool(Data.getdata(Data.FindValue("掺引气剂", ""))), "掺引气剂", "无引气剂"), False)
            ' A stored limit of 1 is shown as no limit, matching the table convention used in the
            ' calculation.
            InsertLineStringEx("，所以查上表取最大水灰比: " & IIf(c2dbl(GetSubStr(in_str, 17, ",")) = 1, "无限定", Format(c2dbl(GetSubStr(in_str, 17, ",")), "0.00")) & "。", False)


        End If

        Call WriteSpaceEx(8, False)
        ' Field 3 is the W/C after the frost, impermeability and user caps and any override. It
        ' can be lower than the formula value printed above it.
        InsertLineStringEx("实际取水灰比：W/C=" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00") & "。", False)


        WriteSpaceEx(4, False)
        Call WriteT2("三. 用水量计算:", False)

        WriteSpaceEx(8, False)
        InsertLineStringEx("每立方米混凝土用水量的确定，应符合下列规定：", False)

        WriteSpaceEx(8, False)
        InsertLineStringEx("1 干硬性和朔性混凝土用水量的确定：", False)

        WriteSpaceEx(8, False)
        InsertLineStringEx("1) 水灰比在0.40～0.80范围时，根据粗骨料的品种，粒径及施工要求的混凝土拌合物稠度，其用水量按下两表选取：", False)

        WriteSpaceEx(8, False)
        ' The water-table images are descriptive. The number used comes from getWaterWeight with
        ' the aggregate kind, size, slump and consistency class.
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.2.bmp", 100, 100, True, False)
        Call WriteSpaceEx(8, False)
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.1.bmp", 100, 100, True, False)
        Call WriteSpaceEx(8, False)
        InsertLineStringEx("2) 水灰比小于0.40的混凝土以及采用特殊成型工艺的混凝土用水量应通过试验确定。", False)


        WriteSpaceEx(8, False)
        InsertLineStringEx("2 流动性和大流动性混凝土的用水量宜按下列步骤计算:", False)


        WriteSpaceEx(8, False)
        InsertLineStringEx("1) 按上表中坍落度90mm的用水量为基础，按坍落度每增大20mm用水量增加5kg，计算出未掺外加剂时的混凝土的用水量；", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("2) 掺外加剂时的混凝土用水量可按下式计算:", False)

        WriteSpaceEx(25, False)


        ' The admixture water formula image corresponds to the reduction applied in the
        ' calculation, where the table water is multiplied by one minus the reduction fraction.
        PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.3.bmp", 100, 100, True, False)

        WriteSpaceEx(8, False)
        InsertStringEx("其中:  m", False)
        Call WriteDownNote("wa", False)
        InsertLineStringEx("──掺外加剂混凝土每立方米混凝土用水量(kg)；", False)

        WriteSpaceEx(15, False)
        InsertStringEx("m", False)
        Call WriteDownNote("w0", False)
        InsertLineStringEx("──未掺外加剂时的混凝土的用水量(kg)；", False)

        WriteSpaceEx(15, False)

        PowerBmp.InsertLaDing(app.path + "/", 2, False)
        InsertStringEx("──外加剂的减水率,取", False)

        PowerBmp.InsertLaDing(app.path + "/", 2, False)

        ' Field 20 is stored as a fraction and printed as a percent. Example: 0.2 prints as
        ' 20.00%, and 0 prints as 0.00% when no admixture is chosen.
        InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 20, ",")) * 100, "0.00") & "%。", False)
        WriteSpaceEx(8, False)
        InsertLineStringEx("3) 外加剂的减水率应经试验确定。", False)

        WriteSpaceEx(8, False)

        ' The test uses W/C as rounded to two decimals, so 0.396 counts as 0.40 here, while the
        ' calculation above compared the unrounded value with 0.4.
        If Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00") >= 0.4 Then
            ' Only the exact plastic-concrete text selects the slump wording. Any other
            ' consistency text is described as dry-hard with a Vebe value.
            If Data.getdata(Data.FindValue("混凝土干朔性", "")) = "朔性混凝土" Then
                InsertStringEx("由于混凝土为:朔性混凝土,坍落度为:" & Data.getdata(Data.FindValue("坍落度", "")) & "(s),", False)
            Else
                InsertStringEx("由于混凝土为:干朔性混凝土,维勃稠度为:" & Data.getdata(Data.FindValue("坍落度", "")) & "(s),", False)
            End If
            InsertStringEx("粗骨料为：" & Data.getdata(Data.FindValue("石子类型", "")), False)
            InsertStringEx(",粒径:" & Data.getdata(Data.FindValue("石子最大粒径", "")) & "(mm),", False)
            InsertStringEx("所以查表取 m", False)
            Call WriteDownNote("w0", False)
            If Not (c2dbl(GetSubStr(in_str, 20, ",")) = 0) Then
                ' Shows the table water before reduction by dividing the stored water by (1 −
                ' rate). Example: 164 / (1 − 0.2) = 205 kg. The rate is field 20, reduce_R, which
                ' is 0 when no admixture is selected.
                InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") / (1 - c2dbl(GetSubStr(in_str, 20, ","))) & "kg。", False)
                WriteSpaceEx(8, False)
                InsertStringEx("考虑外加剂的减水率：实际的所取m", False)
                Call WriteDownNote("w0", False)
                InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") & "kg。", False)
            Else
                InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") & "kg。", False)
            End If
        Else
            ' Below 0.40 the water came from the entry dialog, or stayed at the table value if
            ' that dialog returned empty, and it is labelled as test data in both cases.
            InsertStringEx("由于混凝土水灰比计算值小于0.40，所以用水量取试验数据 m", False)
            Call WriteDownNote("w0", False)
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") & "kg。", False)
        End If


        WriteSpaceEx(4, False)
        Call WriteT2("四. 水泥用量计算:", False)

        WriteSpaceEx(8, False)
        ' The heading differs by fly-ash flag, but the same formula image and the same fields
        ' follow in both cases.
        If cement_flash = False Then
            InsertLineStringEx("每立方米混凝土的水泥用量可按下式计算：", False)
        Else
            InsertLineStringEx("掺粉煤灰混凝土的基准水泥用量可按下式计算:", False)
        End If
        WriteSpaceEx(25, False)

        PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.4.bmp", 100, 100, True, False)
        WriteSpaceEx(8, False)

        InsertStringEx("经过计算，得 m", False)
        Call WriteDownNote("c0", False)

        ' The division is printed from fields 4 and 3, each rounded to two decimals. Example:
        ' 164.00/0.56, with the quotient taken from field 19 rather than recomputed.
        InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") & "/" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00"), False)
        ' Field 19 is cement from water/W/C alone. Field 10 on the next line includes the minimums
        ' and any override.
        InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 19, ",")), "0.00") & "kg。", False)

        WriteSpaceEx(8, False)
        InsertStringEx("实际取值 m", False)
        ' Field 10 includes the impermeability minimum, the user minimum and any cement override.
        ' With none of these active it equals field 19.
        InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 10, ",")), "0.00") & "kg。", False)
        If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 Then
            WriteSpaceEx(8, False)


            ' For impermeable concrete the actual cement from field 10 is repeated after the 320
            ' kg rule, so the reader sees that the minimum was met.
            InsertLineStringEx("每立方米抗渗混凝土的水泥和矿物掺合料总量不宜小于320kg,实际取水泥用量:" & Format(c2dbl(GetSubStr(in_str, 10, ",")), "0.00") & "kg。", False)
        End If
        If cement_flash = True Then
            WriteSpaceEx(8, False)

            InsertStringEx("粉煤灰的取代率(", False)
            PowerBmp.InsertLaDing(app.path + "/", 2, False)

            Call WriteDownNote("c", False)
            ' Field 11 is a percent and is printed with a percent sign, whichever source cal_type
            ' selected.
            InsertLineStringEx("),查<<建筑施工计算手册>>表10-31，取:" & Format(c2dbl(GetSubStr(in_str, 11, ",")), "0.00") & "%；", False)
            WriteSpaceEx(8, False)


            InsertStringEx("掺粉煤灰混凝土的水泥用量m", False)
            Call WriteDownNote("c", False)
            InsertLineStringEx("，按下式计算：", False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.8.bmp", 100, 100, True, False)

            WriteSpaceEx(8, False)
            InsertStringEx("经过计算，得 m", False)
            Call WriteDownNote("c", False)

            ' This rebuilds mc = mc0 × (1 − βc) from fields 10 and 11, while the result shown is
            ' the stored field 6. Example: 295.20 × (1 − 15.00%) = 250.92.
            InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 10, ",")), "0.00") & "×(1-" & Format(c2dbl(GetSubStr(in_str, 11, ",")), "0.00") & "%)", False)
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0.00") & "kg。", False)

        End If


        If cement_flash = True Then

            WriteSpaceEx(4, False)

            Call WriteT2("五. 粉煤灰用量计算:", False)

            WriteSpaceEx(8, False)
            InsertStringEx("根据所用粉煤灰级别和混凝土的强度等级，选取粉煤灰的超量系数 ", False)
            PowerBmp.InsertLaDing(app.path + "/", 12, False)
            Call WriteDownNote("c", False)

            ' Field 12 is the excess factor from the table keyed by fly-ash class and grade.
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 12, ",")), "0.00") & "；", False)

            WriteSpaceEx(8, False)
            InsertLineStringEx("粉煤灰掺量按下式计算：", False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.9.bmp", 100, 100, True, False)

            WriteSpaceEx(8, False)
            InsertStringEx("经过计算，得 m", False)
            Call WriteDownNote("f", False)

            ' This shows mf = δc × (mc0 − mc) from fields 12, 10 and 6, with the stored result in
            ' field 9. Example: 1.30 × (295.20 − 250.92) ≈ 57.56.
            InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 12, ",")), "0.00") & "×(" & Format(c2dbl(GetSubStr(in_str, 10, ",")), "0.00") & "-" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0.00") & ")", False)

            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 9, ",")), "0.00") & "kg。", False)
        End If
        WriteSpaceEx(4, False)
        If cement_flash = True Then
            ' With fly ash an extra section five is written, so this and every later section
            ' number is one higher than in the plain branch.
            Call WriteT2("六. 粗骨料和细骨料用量的计算:", False)
            WriteSpaceEx(8, False)

            InsertLineStringEx("合理砂率按下表的确定:", False)
            WriteSpaceEx(8, False)
            ' Sand-rate table image. The rate printed next is field 5, which already includes any
            ' override and the impermeable clamp.
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.13.bmp", 100, 100, True, False)
            WriteSpaceEx(8, False)
            InsertStringEx("根据水灰比为" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00"), False)
            InsertStringEx("，粗骨料类型为：" & Data.getdata(Data.FindValue("石子类型", "")), False)
            InsertStringEx("，粗骨料粒径：" & Data.getdata(Data.FindValue("石子最大粒径", "")), False)
            InsertStringEx("(mm),查上表，取合理砂率", False)
            PowerBmp.InsertLaDing(app.path + "/", 2, False)
            Call WriteDownNote("s", False)
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 5, ",")), "0.00") & "%；", False)
            WriteSpaceEx(8, False)

            If Aggregate_cal_type = 0 Then
                InsertLineStringEx("粉煤灰混凝土粗骨料和细骨料基准用量的确定，采用体积法计算，计算公式如下:", False)
            Else
                InsertLineStringEx("粉煤灰混凝土粗骨料和细骨料基准用量的确定，采用重量法计算，计算公式如下:", False)
            End If

            WriteSpaceEx(25, False)

            ' The first formula image follows the aggregate method. The second one, the sand-rate
            ' relation, is printed for both methods.
            If Aggregate_cal_type = 0 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.7.bmp", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.2.4.bmp", 100, 100, True, False)

            End If

            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.6.bmp", 100, 100, True, False)

            WriteSpaceEx(12, False)
            InsertStringEx("其中:  m", False)
            Call WriteDownNote("g0", False)

            InsertLineStringEx("──每立方米混凝土的基准粗骨料用量(kg)；", False)
            WriteSpaceEx(18, False)
            InsertStringEx("m", False)
            Call WriteDownNote("s0", False)

            InsertLineStringEx("──每立方米混凝土的基准细骨料用量(kg)；", False)

            ' The volume method lists the four densities and the air content it used. The weight
            ' method lists only the assumed fresh density, matching the inputs of each formula.
            If Aggregate_cal_type = 0 Then
                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("c", False)


                InsertStringEx("──水泥密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取" & Data.getdata(Data.FindValue("水泥密度", "")) & "(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)

                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("g", False)

                InsertStringEx("──粗骨料的表观密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取" & Data.getdata(Data.FindValue("粗骨料表观密度", "")) & "(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)

                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("s", False)

                InsertStringEx("──细骨料的表观密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取" & Data.getdata(Data.FindValue("细骨料表观密度", "")) & "(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)


                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("w", False)

                InsertStringEx("──水密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取1000(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)

                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 1, False)

                ' The air content is printed as stored text, without formatting. The calculation
                ' multiplied this same number by 0.01.
                InsertLineStringEx("──混凝土的含气量百分数，取α=" & Data.getdata(Data.FindValue("混凝土含气率", "")) & "；", False)


            Else
                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("h", False)

                InsertStringEx("──混凝土拌和物的假定密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取" & Data.getdata(Data.FindValue("混凝土拌和物假定密度", "")) & "(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)

            End If

            WriteSpaceEx(8, False)
            InsertStringEx("以上两式联立，解得 m", False)
            Call WriteDownNote("g0", False)
            ' Fields 13 and 14 are the base stone and sand before any fly-ash correction.
            InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 13, ",")), "0.00") & "(kg),m", False)
            Call WriteDownNote("s0", False)
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 14, ",")), "0.00") & "(kg)。", False)
            WriteSpaceEx(8, False)

            InsertLineStringEx("粉煤灰混凝土的粗骨料细骨料用量可按下式计算：", False)
            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.10.bmp", 100, 100, True, False)


            WriteSpaceEx(25, False)

            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.11.bmp", 100, 100, True, False)

            WriteSpaceEx(12, False)
            InsertStringEx("其中:  ", False)

            PowerBmp.InsertLaDing(app.path + "/", 13, False)
            Call WriteDownNote("f", False)

            InsertStringEx("──粉煤灰的密度,取  ", False)
            PowerBmp.InsertLaDing(app.path + "/", 13, False)
            Call WriteDownNote("f", False)

            ' Field 15 is the fly-ash density as read, reformatted to two decimals.
            InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 15, ",")), "0.00") & "(kg/m", False)
            Call WriteUpNote("3", False)
            InsertLineStringEx(")。", False)


            WriteSpaceEx(8, False)
            InsertStringEx("经过计算，得 m", False)
            Call WriteDownNote("g", False)
            ' Fields 7 and 8 are stone and sand after the fly-ash sand correction.
            InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 7, ",")), "0.00"), False)
            InsertStringEx("kg,m", False)
            Call WriteDownNote("s", False)
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 8, ",")), "0.00") & "kg。", False)
        Else
            ' Without fly ash, section five is the aggregate calculation, and later sections are
            ' numbered one lower than in the fly-ash branch.
            Call WriteT2("五. 粗骨料和细骨料用量的计算:", False)
            WriteSpaceEx(8, False)

            InsertLineStringEx("合理砂率按下表的确定:", False)
            WriteSpaceEx(8, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.13.bmp", 100, 100, True, False)
            ' The 35–45% note appears only in this branch, the no-fly-ash one, although the clamp
            ' in the calculation applies whenever the impermeability flag is 1.
            If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 Then
                WriteSpaceEx(8, False)


                InsertLineStringEx("抗渗混凝土的砂率宜为35%～45%；", False)

            End If
            WriteSpaceEx(8, False)
            InsertStringEx("根据水灰比为" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00"), False)
            InsertStringEx("，粗骨料类型为：" & Data.getdata(Data.FindValue("石子类型", "")), False)
            InsertStringEx("，粗骨料粒径：" & Data.getdata(Data.FindValue("石子最大粒径", "")), False)
            InsertStringEx("(mm),查上表，取合理砂率", False)
            PowerBmp.InsertLaDing(app.path + "/", 2, False)
            Call WriteDownNote("s", False)

            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 5, ",")), "0.00") & "%；", False)
            WriteSpaceEx(8, False)
            If Aggregate_cal_type = 0 Then
                InsertLineStringEx("粗骨料和细骨料用量的确定，采用体积法计算，计算公式如下:", False)
            Else
                InsertLineStringEx("粗骨料和细骨料用量的确定，采用重量法计算，计算公式如下:", False)

            End If

            WriteSpaceEx(25, False)

            If Aggregate_cal_type = 0 Then
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.7.bmp", 100, 100, True, False)
            Else
                PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.2.4.bmp", 100, 100, True, False)

            End If

            WriteSpaceEx(25, False)
            PowerBmp.Pow_InsertBmpFile(strBmpPath + "19.1.6.bmp", 100, 100, True, False)

            WriteSpaceEx(12, False)
            InsertStringEx("其中:  m", False)
            Call WriteDownNote("g0", False)

            InsertLineStringEx("──每立方米混凝土的粗骨料用量(kg)；", False)
            WriteSpaceEx(18, False)
            InsertStringEx("m", False)
            Call WriteDownNote("s0", False)

            InsertLineStringEx("──每立方米混凝土的细骨料用量(kg)；", False)


            If Aggregate_cal_type = 0 Then

                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("c", False)

                InsertStringEx("──水泥密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取" & Data.getdata(Data.FindValue("水泥密度", "")) & "(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)

                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("g", False)

                InsertStringEx("──粗骨料的表观密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取" & Data.getdata(Data.FindValue("粗骨料表观密度", "")) & "(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)

                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("s", False)

                InsertStringEx("──细骨料的表观密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取" & Data.getdata(Data.FindValue("细骨料表观密度", "")) & "(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)


                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("w", False)

                InsertStringEx("──水密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取1000(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)

                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 1, False)
                InsertStringEx("──混凝土的含气量百分数，取", False)
                PowerBmp.InsertLaDing(app.path + "/", 1, False)

                ' The air content is printed as raw stored text, while the densities above are
                ' also printed raw and only computed values are formatted.
                InsertLineStringEx("=" & Data.getdata(Data.FindValue("混凝土含气率", "")) & "。", False)


            Else
                WriteSpaceEx(18, False)
                PowerBmp.InsertLaDing(app.path + "/", 13, False)
                Call WriteDownNote("h", False)

                InsertStringEx("──混凝土拌和物的假定密度(kg/m", False)
                Call WriteUpNote("3", False)
                InsertStringEx("),取" & Data.getdata(Data.FindValue("混凝土拌和物假定密度", "")) & "(kg/m", False)
                Call WriteUpNote("3", False)
                InsertLineStringEx(")；", False)

            End If

            WriteSpaceEx(8, False)
            InsertStringEx("以上两式联立，解得 m", False)
            Call WriteDownNote("g0", False)
            ' Without fly ash, fields 13 and 14 are the final stone and sand, with no correction
            ' step after them.
            InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 13, ",")), "0.00") & "(kg),m", False)
            Call WriteDownNote("s0", False)
            InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 14, ",")), "0.00") & "(kg)。", False)

        End If
        WriteSpaceEx(4, False)
        If cement_flash = True Then

            Call WriteT2("七. 混凝土配合比结论:", False)

            WriteSpaceEx(8, False)
            ' Base mix with no decimals, in the order cement, sand, stone, water, fly ash, taken
            ' from fields 6, 8, 7, 4, 9. Example: 251:655:1274:164:58. In the ratio below, fly ash
            ' comes out as 57.6/250.9 ≈ 0.23.
            Call WriteW("混凝土的基准配合比为: 水泥:砂:石子:水:粉煤灰=" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 8, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 7, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 9, ",")), "0"), True, True, True)

            WriteSpaceEx(8, False)
            ' Each term is divided by the cement in field 6, the cement left after fly-ash
            ' replacement.
            Call WriteW("或重量比为: 水泥:砂:石子:水:粉煤灰=" & Format(c2dbl(GetSubStr(in_str, 6, ",") / GetSubStr(in_str, 6, ",")), "0.00") & ":" & Format(c2dbl(GetSubStr(in_str, 8, ",") / GetSubStr(in_str, 6, ",")), "0.00") & ":" & Format(c2dbl(GetSubStr(in_str, 7, ",") / GetSubStr(in_str, 6, ",")), "0.00") & ":" & Format(c2dbl(GetSubStr(in_str, 4, ",") / GetSubStr(in_str, 6, ",")), "0.00") & ":" & Format(c2dbl(GetSubStr(in_str, 9, ",") / GetSubStr(in_str, 6, ",")), "0.00") & "。", True, True, True)

        Else
            Call WriteT2("六. 混凝土配合比结论:", False)

            WriteSpaceEx(8, False)
            ' Base mix in the order cement, sand, stone, water, from fields 10, 14, 13 and 4,
            ' rounded to whole kilograms.
            Call WriteW("混凝土的基准配合比为: 水泥:砂:石子:水=" & Format(c2dbl(GetSubStr(in_str, 10, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 14, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 13, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0"), True, True, True)
            WriteSpaceEx(8, False)
            ' All terms are divided by the cement in field 10, so the first term is always 1.00.
            ' Example: 686.1 / 295.2 ≈ 2.32 for sand.
            Call WriteW("或重量比为: 水泥:砂:石子:水=" & Format(c2dbl(GetSubStr(in_str, 10, ",") / GetSubStr(in_str, 10, ",")), "0.00") & ":" & Format(c2dbl(GetSubStr(in_str, 14, ",") / GetSubStr(in_str, 10, ",")), "0.00") & ":" & Format(c2dbl(GetSubStr(in_str, 13, ",") / GetSubStr(in_str, 10, ",")), "0.00") & ":" & Format(c2dbl(GetSubStr(in_str, 4, ",") / GetSubStr(in_str, 10, ",")), "0.00") & "。", True, True, True)

        End If


        ' These hold the base mix that the correction and site-mix steps scale. They are filled
        ' from the stored result, then possibly replaced by the adjusted-quantities key.
        Dim out_06 As Double  '基准配合比中的水
        Dim out_07 As Double  '基准配合比中的粗骨料
        Dim out_08 As Double  '基准配合比中的细骨料
        Dim out_09 As Double  '基准配合比中的粉煤灰
        Dim out_10 As Double  '基准配合比中的水泥
        ' Aggregate moisture rates are percents. The measured density is used only to form δ.
        coarse_aggre_water_rate = Data.getdata(Data.FindValue("混凝土粗骨料含水率", ""))
        sa_water_rate = Data.getdata(Data.FindValue("混凝土细骨料含水率", ""))
        hunningtu_density = Data.getdata(Data.FindValue("混凝土表观密度实测值", ""))


        ' With fly ash the base mix is the replaced cement and the corrected sand (fields 6, 8,
        ' 7). Without it, the base is the cement and the base sand and stone (fields 10, 14, 13),
        ' and fly ash is 0.
        If cement_flash = True Then
            out_10 = GetSubStr(in_str, 6, ",") '水泥
            out_08 = GetSubStr(in_str, 8, ",") '细骨料
            out_07 = GetSubStr(in_str, 7, ",") '粗骨料
            out_06 = GetSubStr(in_str, 4, ",") '水
            out_09 = GetSubStr(in_str, 9, ",") '粉煤灰
        Else
            out_10 = GetSubStr(in_str, 10, ",") '水泥
            out_08 = GetSubStr(in_str, 14, ",") '细骨料
            out_07 = GetSubStr(in_str, 13, ",") '粗骨料
            out_06 = GetSubStr(in_str, 4, ",") '水
            out_09 = 0 '粉煤灰
        End If
        ' FindValue returns -1 for a missing key. The adjusted quantities are used only when that
        ' key exists. Its five fields must be in the order cement, sand, stone, water, fly ash,
        ' and they replace the computed quantities completely.
        If Not (Data.FindValue("混凝土配合比调整后用量", "") = -1) Then
            ' T_as is read only when the key exists, so a missing key never reaches GetSubStr.
            ' Fewer than five fields would leave later positions to GetSubStr's own handling.
            T_as = Data.getdata(Data.FindValue("混凝土配合比调整后用量", ""))
            out_10 = GetSubStr(T_as, 1, ",") '水泥
            out_08 = GetSubStr(T_as, 2, ",") '细骨料
            out_07 = GetSubStr(T_as, 3, ",") '粗骨料
            out_06 = GetSubStr(T_as, 4, ",") '水
            out_09 = GetSubStr(T_as, 5, ",") '粉煤灰
        End If
        ' The sum includes fly ash, which is 0 when none is used, so the same line serves both
        ' mixes.
        f_m = out_08 + out_07 + out_06 + out_10 + out_09
        ' δ is the measured density over the calculated one, where the calculated one is the sum
        ' of all material masses per m³. Example: 2450 / 2400 = 1.021, which triggers scaling. f_m
        ' must be nonzero.
        estimate_rate = hunningtu_density / f_m
        Call WriteSpaceEx(4, False)

        If cement_flash = True Then
            ' The correction heading is number eight with fly ash and seven without, continuing
            ' the section numbering chosen above.
            Call WriteT2("八. 混凝土配合比校正:", False)
        Else
            Call WriteT2("七. 混凝土配合比校正:", False)
        End If

        WriteSpaceEx(8, False)
        InsertStringEx("经试配、调整后测的混凝土的实测密度为" & hunningtu_density & "kN/m", False)
        Call WriteUpNote("3", False)
        InsertStringEx(",计算密度为" & Format(f_m, "0.00") & "kN/m", False)
        Call WriteUpNote("3", False)
        InsertLineStringEx("，所以：", False)

        WriteSpaceEx(16, False)
        ' δ is shown to three decimals. The 1.02 test below uses the unrounded value, so 1.0204
        ' passes even though it prints as 1.020.
        InsertLineStringEx("δ=" & hunningtu_density & "/" & Format(f_m, "0.00") & "=" & Format(estimate_rate, "0.000"), False)

        ' Only δ above 1.02 scales the materials. Any δ at or below 1.02, including values well
        ' under 1, keeps the base quantities unchanged. A measured density of 0 gives δ = 0 and
        ' lands here too.
        If estimate_rate > 1.02 Then
            ' Every material is multiplied by the same δ. Example: δ = 1.03 turns 686.1 kg sand
            ' into 706.68 kg and 164 kg water into 168.92 kg.
            Z_sa_1 = estimate_rate * out_08
            Z_coarse_aggre_1 = estimate_rate * out_07
            Z_wate_1 = estimate_rate * out_06
            Z_cement_1 = estimate_rate * out_10
            Z_flash_1 = estimate_rate * out_09
            WriteSpaceEx(8, False)
            InsertLineStringEx("由此得每立方米普通混凝土设计配合比的材料用量为：", False)
            WriteSpaceEx(16, False)
            InsertStringEx("m", False)
            Call WriteDownNote("c", False)
            InsertStringEx("=" & Format(Z_cement_1, "0.00") & "kg       m", False)
            Call WriteDownNote("s", False)
            InsertLineStringEx("=" & Format(Z_sa_1, "0.00") & "kg", False)
            WriteSpaceEx(16, False)
            InsertStringEx("m", False)
            Call WriteDownNote("g", False)
            InsertStringEx("=" & Format(Z_coarse_aggre_1, "0.00") & "kg       m", False)
            Call WriteDownNote("w", False)
            InsertLineStringEx("=" & Format(Z_wate_1, "0.00") & "kg", False)
            ' The fly-ash line is added only with fly ash. Z_flash_1 is 0 otherwise, unless the
            ' adjusted-quantities key supplied a fifth value.
            If cement_flash = True Then
                WriteSpaceEx(16, False)
                InsertStringEx("m", False)
                Call WriteDownNote("f", False)
                InsertLineStringEx("=" & Format(Z_flash_1, "0.00") & "kg ", False)
            End If
        Else
            ' The base quantities are copied unchanged, so the site-mix step below works from the
            ' same numbers in both branches.
            Z_sa_1 = out_08
            Z_coarse_aggre_1 = out_07
            Z_wate_1 = out_06
            Z_cement_1 = out_10
            Z_flash_1 = out_09
            WriteSpaceEx(8, False)
            InsertStringEx("由于 δ=" & Format(estimate_rate, "0.000") & "<=1.02，材料用量校正后，变化甚微，实际上可不校正，", False)
            InsertLineStringEx("用基准配合比做设计配合比。 ", False)
        End If
        WriteSpaceEx(8, False)
        InsertLineStringEx("施工配合比(考虑粗细骨料的含水率)：", False)
        WriteSpaceEx(16, False)
        InsertStringEx("m", False)
        Call WriteDownNote("c", False)
        InsertStringEx("=" & Format(Z_cement_1, "0.00") & "kg       m", False)
        Call WriteDownNote("s", False)
        ' Wet sand to weigh is dry sand × (1 + moisture%). Example: 686.1 at 3% gives 706.68 kg.
        ' Cement and fly ash are dry, so they are not adjusted.
        InsertLineStringEx("=" & Format(Z_sa_1 * (1 + sa_water_rate / 100), "0.00") & "kg", False)
        WriteSpaceEx(16, False)
        InsertStringEx("m", False)
        Call WriteDownNote("g", False)
        ' Wet stone is dry stone × (1 + moisture%). Example: 1274.2 kg at 1% gives 1286.94 kg.
        InsertStringEx("=" & Format(Z_coarse_aggre_1 * (1 + coarse_aggre_water_rate / 100), "0.00") & "kg       m", False)
        Call WriteDownNote("w", False)
        ' Moisture in the aggregates is water the mix already receives, so it is subtracted from
        ' the added water. Example: 164 − 1274.2 × 1% − 686.1 × 3% = 164 − 12.74 − 20.58 ≈ 130.68
        ' kg. High moisture rates can drive this below zero.
        InsertLineStringEx("=" & Format(Z_wate_1 - Z_coarse_aggre_1 * coarse_aggre_water_rate / 100 - Z_sa_1 * sa_water_rate / 100, "0.00") & "kg", False)

        ' Fly ash is printed at its corrected or base amount, with no moisture adjustment.
        If cement_flash = True Then
            WriteSpaceEx(16, False)
            InsertStringEx("m", False)
            Call WriteDownNote("f", False)
            InsertLineStringEx("=" & Format(Z_flash_1, "0.00") & "kg ", False)
        End If



    End Sub

    '第二部份
#Region "写计算书--计算公式"
    '***************************************************************** 
    ' 函数名    :Concrete_Equation
    ' 参数      :
    ' 主要功能  :计算公式代入
    ' 返回值    :无
    '******************************************************************

    Private Sub Concrete_Equation()
        WriteSpace(6, False)
        InsertLineStringEx("依据规范：", False)
        InsertLineStringEx("1.大体积混凝土施工规范(GB50496-2018)。", False)
        InsertLineStringEx("2.建筑施工计算手册(江正荣编著)。", False)
        WriteSpace(4, False)
        ' Section one heading. It is followed by the form-specific formulas and then, for every
        ' form, a closing blank line.
        WriteT2("一、计算公式:", False)
        SetDefault(False)
        WriteZW("", True, False)
        ' The sections written depend on the form name and on the selection flags. Each flag is
        ' compared numerically with 1, so the stored text must be numeric.
        Select Case UCase(mclsForm.Name)
            Case "FRMPHBCOMMON"
                ' Three mutually exclusive layouts, chosen by the impermeable and lightweight
                ' flags the same way as the title. When both flags are 1, only the trailing blank
                ' line is written for this form.
                If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) <> 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) <> 1 Then
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(1)  混凝土试配强度计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("f", False)
                    Call WriteDownNote("cu,0", False)
                    InsertStringEx("≥f", False)
                    Call WriteDownNote("cu,k", False)
                    InsertLineStringEx("+1.645σ", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(2)  水灰比计算公式(碎石)：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("W/C=0.48f", False)
                    Call WriteDownNote("ce", False)
                    InsertStringEx("/(f", False)
                    Call WriteDownNote("cu,0", False)
                    InsertStringEx("+0.250f", False)
                    Call WriteDownNote("ce", False)
                    InsertLineStringEx(")", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(3)  水灰比计算公式(卵石)：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("W/C=0.50f", False)
                    Call WriteDownNote("ce", False)
                    InsertStringEx("/(f", False)
                    Call WriteDownNote("cu,0", False)
                    InsertStringEx("+0.305f", False)
                    Call WriteDownNote("ce", False)
                    InsertLineStringEx(")", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(4)  水泥用量计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("co", False)
                    InsertStringEx("=m", False)
                    Call WriteDownNote("wo", False)
                    InsertLineStringEx("/(W/C)", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(5)  石子和砂的用量由以下两方程联解：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("co", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("+m", False)
                    Call WriteDownNote("so", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("+m", False)
                    Call WriteDownNote("go", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("g", False)
                    InsertStringEx("+m", False)
                    Call WriteDownNote("wo", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("w", False)
                    InsertLineStringEx("+0.01α=1", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("β", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("=m", False)
                    Call WriteDownNote("so", False)
                    InsertStringEx("/(m", False)
                    Call WriteDownNote("so", False)
                    InsertStringEx("+m", False)
                    Call WriteDownNote("go", False)
                    InsertLineStringEx(")×100%", False)
                    ' The fly-ash formulas (6)–(8) are added only when the flag is 1. The symbol
                    ' list below adds their definitions under the same test, so the two stay
                    ' paired.
                    If CDbl(Data.getdata(Data.FindValue("是否掺粉煤灰", ""))) = 1 Then
                        WriteSpaceEx(10, False)
                        InsertLineStringEx("(6)  粉煤灰混凝土水泥用量：", False)
                        WriteSpaceEx(25, False)
                        InsertStringEx("m", False)
                        Call WriteDownNote("c", False)
                        InsertStringEx("=m", False)
                        Call WriteDownNote("co", False)
                        InsertStringEx("(1-β", False)
                        Call WriteDownNote("c", False)
                        InsertLineStringEx(")", False)
                        WriteSpaceEx(10, False)
                        InsertLineStringEx("(7)  混凝土粉煤灰掺量 ：", False)
                        WriteSpaceEx(25, False)
                        InsertStringEx("m", False)
                        Call WriteDownNote("f", False)
                        InsertStringEx("=δ", False)
                        Call WriteDownNote("c", False)
                        InsertStringEx("(m", False)
                        Call WriteDownNote("co", False)
                        InsertStringEx("-m", False)
                        Call WriteDownNote("c", False)
                        InsertLineStringEx(")", False)
                        WriteSpaceEx(10, False)
                        InsertLineStringEx("(8)  粉煤灰混凝土细骨料用量 ：", False)
                        WriteSpaceEx(25, False)
                        InsertStringEx("m", False)
                        Call WriteDownNote("s", False)
                        InsertStringEx("=m", False)
                        Call WriteDownNote("so", False)
                        InsertStringEx("-(m", False)
                        Call WriteDownNote("c", False)
                        InsertStringEx("/ρ", False)
                        Call WriteDownNote("c)", False)
                        InsertStringEx("+m", False)
                        Call WriteDownNote("f", False)
                        InsertStringEx("/ρ", False)
                        Call WriteDownNote("f)", False)
                        InsertStringEx("+m", False)
                        Call WriteDownNote("co", False)
                        InsertStringEx("/ρ", False)
                        Call WriteDownNote("c", False)
                        InsertStringEx(")ρ", False)
                        Call WriteDownNote("s", False)
                        InsertLineStringEx("", False)
                    End If
                    InsertLineStringEx(" ", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("式中:", False)
                    WriteSpaceEx(15, False)
                    InsertStringEx("f", False)
                    Call WriteDownNote("cu,0", False)
                    InsertStringEx("----混凝土试配强度(N/mm", False)
                    Call WriteUpNote("2", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("f", False)
                    Call WriteDownNote("cu,k", False)
                    InsertStringEx("----混凝土立方体抗压强度标准值(N/mm", False)
                    Call WriteUpNote("2", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("σ", False)
                    InsertStringEx("----施工单位的混凝土强度标准差(N/mm", False)
                    Call WriteUpNote("2", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertLineStringEx("W/C----混凝土所要求的水灰比；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("f", False)
                    Call WriteDownNote("ce", False)
                    InsertLineStringEx("----水泥的实际强度；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("wo", False)
                    InsertStringEx("----每立方米混凝土的用水量kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("co", False)
                    InsertStringEx("----每立方米混凝土的水泥用量kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("go", False)
                    InsertStringEx("----每立方米混凝土的粗骨料用量kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("so", False)
                    InsertStringEx("----每立方米混凝土的细骨料用量kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("----水泥密度kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(",一般取2900-3100；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("----细骨料的表观密度kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("g", False)
                    InsertStringEx("----粗骨料的表观密度kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("w", False)
                    InsertStringEx("----水的密度kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(15, False)
                    InsertLineStringEx("α----混凝土含气量百分数（%）,当不使用含气型外加剂时，取α=1；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("β", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("----砂率(%)", False)

                    ' The sand-rate definition ends with a semicolon when fly-ash symbols follow
                    ' and with a full stop otherwise, so the list always closes with a full stop.
                    If CDbl(Data.getdata(Data.FindValue("是否掺粉煤灰", ""))) = 1 Then
                        InsertLineStringEx("；", False)
                        WriteSpaceEx(15, False)
                        InsertStringEx("β", False)
                        Call WriteDownNote("c", False)
                        InsertLineStringEx("----粉煤灰取代水泥的百分率(%)；", False)

                        WriteSpaceEx(15, False)
                        InsertStringEx("M", False)
                        Call WriteDownNote("f", False)
                        InsertLineStringEx("----粉煤灰掺量；", False)

                        WriteSpaceEx(15, False)
                        InsertStringEx("δ", False)
                        Call WriteDownNote("c", False)
                        InsertLineStringEx("----超量系数；", False)

                        WriteSpaceEx(15, False)
                        InsertStringEx("ρ", False)
                        Call WriteDownNote("f", False)
                        InsertStringEx("----粉煤灰密度kg/m", False)
                        Call WriteUpNote("3", False)
                        InsertLineStringEx("。", False)
                    Else
                        InsertLineStringEx("。", False)
                    End If

                ElseIf CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) <> 1 Then
                    ' The impermeable layout defines a combined aggregate density and mass and
                    ' splits the mass by sand rate. Its numbered items start again at (1).
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(1)  水泥用量计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("co", False)
                    InsertStringEx("=m", False)
                    Call WriteDownNote("wo", False)
                    InsertLineStringEx("/(W/C)", False)

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(2)  砂石混合密度计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("gs", False)
                    InsertStringEx("=ρ", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("×β", False)
                    Call WriteDownNote("s", False)

                    InsertStringEx("+ρ", False)
                    Call WriteDownNote("g", False)
                    InsertStringEx("(1-β", False)
                    Call WriteDownNote("s", False)
                    InsertLineStringEx(")", False)

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(3)  砂石混合用量计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("gs", False)
                    InsertStringEx("=ρ", False)
                    Call WriteDownNote("gs", False)
                    InsertStringEx("(1000-m", False)
                    Call WriteDownNote("wo", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("w", False)
                    InsertStringEx("-m", False)
                    Call WriteDownNote("co", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("c", False)
                    InsertLineStringEx(")", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(4)  砂石用量计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("so", False)
                    InsertStringEx("=", False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("sg", False)
                    InsertStringEx("×β", False)
                    Call WriteDownNote("s", False)
                    InsertLineStringEx("", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("go", False)
                    InsertStringEx("=m", False)
                    Call WriteDownNote("sg", False)
                    InsertStringEx("-", False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("so", False)
                    InsertLineStringEx("", False)
                    InsertLineStringEx("", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("式中:", False)
                    WriteSpaceEx(15, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("co", False)
                    InsertStringEx("----每立方米混凝土的水泥用量(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("wo", False)
                    InsertStringEx("----每立方米混凝土的水的用量(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)
                    WriteSpaceEx(15, False)
                    InsertLineStringEx("W/C----混凝土所要求的水灰比；", False)


                    WriteSpaceEx(15, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("gs", False)
                    InsertStringEx("----砂石混合用量(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("----水泥的密度,一般取2900-3100(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("gs", False)
                    InsertStringEx("----粗细骨料的混合密度(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("g", False)
                    InsertStringEx("----粗骨料密度(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("----细骨料密度(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("w", False)
                    InsertStringEx("----水的密度,取1000(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("β", False)
                    Call WriteDownNote("s", False)
                    InsertLineStringEx("----砂率。", False)

                ElseIf CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) <> 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) = 1 Then
                    ' The lightweight layout gives volume and mass formulas for the fine and
                    ' coarse lightweight aggregates, numbered (1) and (2).
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(1)   细集料的体积和用量计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("V", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("=(1-", False)
                    InsertStringEx("(M", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("+M", False)
                    Call WriteDownNote("wn", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("w", False)
                    InsertStringEx("))×S", False)
                    Call WriteDownNote("p", False)
                    InsertLineStringEx("", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("M", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("=V", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("×ρ", False)
                    Call WriteDownNote("s", False)
                    InsertLineStringEx("", False)

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(2)   粗集料的体积和用量计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("V", False)
                    Call WriteDownNote("a", False)
                    InsertStringEx("=1-", False)
                    InsertStringEx("(M", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("+M", False)
                    Call WriteDownNote("wn", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("w", False)
                    InsertStringEx("+M", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("/ρ", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx(")", False)
                    InsertLineStringEx("", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("M", False)
                    Call WriteDownNote("a", False)
                    InsertStringEx("=V", False)
                    Call WriteDownNote("a", False)
                    InsertStringEx("×ρ", False)
                    Call WriteDownNote("ap", False)
                    InsertLineStringEx("", False)
                    InsertLineStringEx("", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("式中:", False)
                    WriteSpaceEx(15, False)
                    InsertStringEx("V", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("----每立方米混凝土的细集料体积(m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("M", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("----每立方米混凝土的水泥用量(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("M", False)
                    Call WriteDownNote("wn", False)
                    InsertStringEx("----每立方米混凝土的净水用量(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("S", False)
                    Call WriteDownNote("p", False)
                    InsertLineStringEx("----密实体积砂率(%)；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("c", False)
                    InsertStringEx("----水泥密度,一般取2900-3100(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("w", False)
                    InsertStringEx("----水密度,取1000(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("----细集料密度,采用普通砂时，为砂的密度，一般取2900-3100(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertLineStringEx("      采用轻砂时，为轻砂的表观密度；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("M", False)
                    Call WriteDownNote("s", False)
                    InsertStringEx("----每立方米混凝土的轻集料用量(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("ρ", False)
                    Call WriteDownNote("as", False)
                    InsertStringEx("----轻粗集料的颗粒表观密度(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("m", False)
                    Call WriteDownNote("a", False)
                    InsertStringEx("----每立方米混凝土的轻粗集料的用量(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")。", False)

                End If
                InsertLineStringEx("", False)
            Case "FRMBSCONCRETE"
                Dim n As Integer
                ' n holds the number of the next item to print. Starting at 1 makes the first
                ' selected formula (1).
                n = 1

                ' The truck block writes three numbered items: pump count, trucks per pump, and
                ' pumping resistance. n ends at 3 after it.
                If CDbl(Data.getdata(Data.FindValue("泵车和搅拌车数量计算", ""))) = 1 Then
                    WriteSpaceEx(10, False)

                    WriteZWL_U_D("(" & n & ")  泵车数量计算公式：", True, False)
                    WriteSpaceEx(25, False)
                    ' These strings mark with &…& what other lines write through WriteDownNote,
                    ' and with #…# what they write through WriteUpNote.
                    WriteZWL_U_D("N&0&=Q/(Q&max&×η)", True, False)
                    n = n + 1

                    WriteSpaceEx(10, False)
                    WriteZWL_U_D("(" & n & ")  每台泵车需搅拌车数量计算公式：", True, False)
                    WriteSpaceEx(25, False)
                    WriteZWL_U_D("N=Q&1&×(L/S&0&+T&t&)/V", True, False)
                    WriteSpaceEx(25, False)
                    WriteZWL_U_D("Q&1&=Q&max&×α&1&×η", True, False)
                    n = n + 1

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(" & n & ")  泵送混凝土阻力计算公式：", False)
                    WriteSpaceEx(25, False)
                    ' WriteZWL_U_D lets a formula be given as one string with marker pairs instead
                    ' of separate note calls, as used for the summations here.
                    WriteZWL_U_D("P = ∑∆P&r&L&r& + γH + 3∑∆P&r&m&r& + 2∑∆P&r&N&r&", True, False)
                    WriteSpaceEx(25, False)
                    WriteZWL_U_D("实际计算中采用:", True, False)
                    WriteSpaceEx(25, False)
                    WriteZWL_U_D("P=P&水平管&+P&垂直管&+P&弯管&+P&软管&+P&分配阀&+P&截止阀&+P&Y形管&+P&起动内耗&", True, False)


                End If

                If CDbl(Data.getdata(Data.FindValue("泵车输送能力计算", ""))) = 1 Then
                    WriteSpaceEx(10, False)
                    ' The mixer-truck block ends without advancing n after its last item, so the
                    ' next number is advanced here first. If that block was off, n is still 1 and
                    ' the item is numbered (1) directly.
                    If n = 1 Then
                        InsertLineStringEx("(1)   泵车的最大输送距离计算公式：", False)
                    Else
                        n = n + 1
                        InsertLineStringEx("(" & n & ")  泵车的最大输送距离计算公式：", False)
                    End If
                    WriteSpaceEx(25, False)
                    InsertStringEx("L", False)
                    Call WriteDownNote("max", False)
                    InsertStringEx("=P", False)
                    Call WriteDownNote("max", False)
                    InsertStringEx("×r/(2(k", False)
                    Call WriteDownNote("1", False)
                    InsertStringEx("+k", False)
                    Call WriteDownNote("2", False)
                    InsertStringEx("(1+t", False)
                    Call WriteDownNote("2", False)
                    InsertStringEx("/t", False)
                    Call WriteDownNote("1", False)
                    InsertStringEx(")v", False)
                    Call WriteDownNote("0", False)
                    InsertStringEx(")", False)
                    PowerBmp.InsertLaDing(app.path + "/", 1, False)
                    Call WriteDownNote("0", False)


                    InsertLineStringEx("", False)

                    ' After the distance formula, n advances so the piping-length formula gets the
                    ' next number. With only this block selected, the two items are (1) and (2).
                    n = n + 1
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(" & n & ")  配管水平换算长度计算公式：", False)
                    WriteSpaceEx(25, False)
                    InsertStringEx("L=(l", False)
                    Call WriteDownNote("1", False)
                    InsertStringEx("+", False)
                    InsertStringEx("l", False)
                    Call WriteDownNote("2", False)
                    InsertStringEx("+…)+k(h", False)
                    Call WriteDownNote("1", False)
                    InsertStringEx("+", False)
                    InsertStringEx("h", False)
                    Call WriteDownNote("2", False)
                    InsertStringEx("+…)+fm+bn", False)
                    Call WriteDownNote("1", False)
                    InsertStringEx("+tn", False)
                    Call WriteDownNote("2", False)


                    InsertLineStringEx("", False)


                End If
                ' The where-heading is written whatever the flags are, so with both flags off it
                ' appears with no definitions below it.
                InsertLineStringEx("", False)
                WriteSpaceEx(10, False)
                InsertLineStringEx("式中:", False)
                ' Definitions follow the same two flags as the formulas, so each symbol block
                ' appears exactly when its formulas do.
                If CDbl(Data.getdata(Data.FindValue("泵车和搅拌车数量计算", ""))) = 1 Then


                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("N&0&----混凝土输送泵车需用台数；", True, False)

                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("Q ----混凝土浇筑数量(m#3#/h)；", True, False)
                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("Q&max&----每台混凝土输送泵车最大排量(m#3#/h)；", True, False)

                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("η ----泵车作业效率，一般取0.5-0.7；", True, False)
                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("N ----每台泵车需配搅拌运输车的数量；", True, False)
                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("Q&1&----每台泵车实际平均输出量(m#3#/h)；", True, False)
                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("V ----混凝土搅拌运输车容量(m#3#)；", True, False)
                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("L----混凝土搅拌运输车往返距离(km)；", True, False)
                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("S&0&----搅拌运输车平均行车速度(km/h)；", True, False)
                    WriteSpaceEx(15, False)

                    WriteZWL_U_D("T&t&----每台混凝土搅拌运输车总计停车时间(h)", True, False)
                    WriteSpaceEx(15, False)
                    WriteZWL_U_D("α&1&----配管条件系数，可取0.8-0.9", True, False)

                End If

                ' These definitions give the units the results assume: pressure in Pa, pipe
                ' diameter in m, and flow speed in m/s.
                If CDbl(Data.getdata(Data.FindValue("泵车输送能力计算", ""))) = 1 Then
                    WriteSpaceEx(15, False)


                    InsertStringEx("L", False)
                    Call WriteDownNote("max", False)
                    InsertLineStringEx("----泵最大输送距离(m)", False)

                    WriteSpaceEx(15, False)


                    InsertStringEx("P", False)
                    Call WriteDownNote("max", False)
                    InsertLineStringEx("----混凝土泵产生的最大混凝土压力(Pa)", False)
                    WriteSpaceEx(15, False)

                    InsertLineStringEx("r----混凝土输送管直径(m)", False)
                    WriteSpaceEx(15, False)

                    InsertStringEx("k", False)
                    Call WriteDownNote("1", False)
                    InsertLineStringEx("----粘着系数(Pa)", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("k", False)
                    Call WriteDownNote("2", False)
                    InsertLineStringEx("----速度系数(Pa/m/s)", False)

                    WriteSpaceEx(15, False)
                    InsertStringEx("t", False)
                    Call WriteDownNote("2", False)
                    InsertStringEx("/t", False)
                    Call WriteDownNote("1", False)
                    InsertLineStringEx("----分配阀切换时间与活塞推压混凝土时间之比，一般取0.3", False)
                    WriteSpaceEx(15, False)

                    InsertStringEx("v", False)
                    Call WriteDownNote("0", False)
                    InsertLineStringEx("----混凝土拌合物在输送管内的平均流速(m/s)", False)
                    WriteSpaceEx(15, False)
                    PowerBmp.InsertLaDing(app.path + "/", 1, False)


                    Call WriteDownNote("0", False)
                    InsertLineStringEx("----径向压力与轴向压力之比，普通混凝土取0.9", False)

                End If


            ' The printed formula mh = (1 + w)·md is what Concrete_Output applies to sand and
            ' stone, with w entered as a percent and divided by 100 there.
            Case "FRMTLLCONCRETE"


                WriteSpaceEx(10, False)
                InsertLineStringEx("   混凝土投料量计算公式：", False)
                WriteSpaceEx(25, False)
                InsertStringEx("m", False)
                Call WriteDownNote("h", False)
                InsertStringEx("=(1+w)m", False)
                Call WriteDownNote("d", False)
                InsertLineStringEx("", False)

                InsertLineStringEx("", False)
                WriteSpaceEx(10, False)
                InsertLineStringEx("式中:", False)

                WriteSpaceEx(15, False)
                InsertStringEx("m", False)
                Call WriteDownNote("h", False)
                InsertLineStringEx("----材料含水时的重量(kg)", False)

                WriteSpaceEx(15, False)
                InsertLineStringEx("w----含水率", False)

                WriteSpaceEx(15, False)
                InsertStringEx("m", False)
                Call WriteDownNote("d", False)
                InsertLineStringEx("----材料干燥时的重量(kg)", False)

        End Select

        InsertLineStringEx("", False)

    End Sub
#End Region

    '第三部份
#Region "写计算书--取参数"
    '***************************************************************** 
    ' 函数名    :Concrete_Parameter
    ' 参数      :
    ' 主要功能  :取参数
    ' 返回值    :无
    '******************************************************************
    Private Sub Concrete_Parameter()
        Dim str As String
        str = ""
        ' SetHead_2 before the heading and SetDefault after it switch to heading style and back.
        ' Concrete_Output brackets its heading the same way.
        SetHead_2(False)
        WriteT2("二、计算参数 ", False)
        SetDefault(False)
        InsertLineStringEx("", False)
        Select Case UCase(mclsForm.Name)
            Case "FRMPHBCOMMON"
                ' The plain branch reads the unsuffixed keys that the calculation also reads, so
                ' the printed parameters are the inputs actually used.
                If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) <> 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) <> 1 Then
                    ' An environment class outside the four listed leaves the text empty, and the
                    ' item is printed with no value.
                    Select Case Data.getdata(Data.FindValue("环境条件", ""))

                        Case "Ⅰ类"

                            str = "干燥环境"
                        Case "Ⅱ类"

                            str = "潮湿环境-无冻害"
                        Case "Ⅲ类"

                            str = "潮湿环境-有冻害"
                        Case "Ⅳ类"

                            str = "潮湿环境-有冻害和除冰剂"

                    End Select

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(1)  环境条件:" & str & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(2)  混凝土类型:" & Data.getdata(Data.FindValue("混凝土类型", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(3)  混凝土设计强度:" & Data.getdata(Data.FindValue("混凝土设计强度", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(4)  水泥标号:" & Data.getdata(Data.FindValue("水泥标号", "")) & "；", False)

                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(5)  砂类型:" & Data.getdata(Data.FindValue("砂类型", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(6)  石子类型:" & Data.getdata(Data.FindValue("石子类型", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertStringEx("(7)  标准差取值σ=" & Data.getdata(Data.FindValue("标准差取值", "")) & "N/mm", False)
                    Call WriteUpNote("2", False)
                    InsertLineStringEx("；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(8)  石子最大粒径:" & Data.getdata(Data.FindValue("石子最大粒径", "")) & "mm；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(9)  坍落度:" & Data.getdata(Data.FindValue("坍落度", "")) & "mm；", False)
                    WriteSpaceEx(10, False)

                    InsertStringEx("(10) 水泥密度:" & Data.getdata(Data.FindValue("水泥密度", "")) & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(11) 混凝土含气率:" & Data.getdata(Data.FindValue("混凝土含气率", "")) & "%；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(12) 粗骨料表观密度:" & Data.getdata(Data.FindValue("粗骨料表观密度", "")) & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(13) 细骨料表观密度:" & Data.getdata(Data.FindValue("细骨料表观密度", "")) & "kg/m", False)
                    Call WriteUpNote("3", False)

                    ' The fly-ash density and class are listed only with fly ash. The line before
                    ' ends with a semicolon or a full stop to match.
                    If CDbl(Data.getdata(Data.FindValue("是否掺粉煤灰", ""))) = 1 Then
                        InsertLineStringEx("；", False)
                        WriteSpaceEx(10, False)

                        InsertStringEx("(14) 粉煤灰密度:" & Data.getdata(Data.FindValue("粉煤灰密度", "")) & "kg/m", False)

                        Call WriteUpNote("3", False)
                        InsertLineStringEx("；", False)

                        WriteSpaceEx(10, False)
                        InsertLineStringEx("(15) 粉煤灰类型:" & Data.getdata(Data.FindValue("粉煤灰类型", "")) & "。", False)
                    Else
                        InsertLineStringEx("。", False)
                    End If
                ElseIf CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) <> 1 Then

                    ' The impermeable branch reads keys ending in 1, and the lightweight branch
                    ' reads keys ending in 2. These are separate from the unsuffixed keys used by
                    ' the plain calculation.
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(1)  混凝土设计强度:" & Data.getdata(Data.FindValue("混凝土设计强度1", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(2)  水泥标号:" & Data.getdata(Data.FindValue("水泥标号1", "")) & "；", False)

                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(3)  砂类型:" & Data.getdata(Data.FindValue("砂类型1", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(4)  抗渗等级:" & Data.getdata(Data.FindValue("抗渗等级1", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(5)  平均粒径:" & Data.getdata(Data.FindValue("平均粒径1", "")) & "；", False)

                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(6)  石子空隙率:" & Data.getdata(Data.FindValue("石子空隙率1", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(7)  石子最大粒径:" & Data.getdata(Data.FindValue("石子最大粒径1", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(8)  石子类型:" & Data.getdata(Data.FindValue("石子类型1", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(9) 坍落度:" & Data.getdata(Data.FindValue("坍落度1", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(10) 水泥密度:" & Data.getdata(Data.FindValue("水泥密度1", "")) & "；", False)
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(11)  石子的表观密度:" & Data.getdata(Data.FindValue("粗骨料表观密度1", "")) & "；", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(12)  砂子的表观密度:" & Data.getdata(Data.FindValue("细骨料表观密度1", "")) & "。", False)

                ElseIf CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) <> 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) = 1 Then

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(1)  混凝土设计强度:" & Data.getdata(Data.FindValue("混凝土设计强度2", "")) & "；", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(2)  水泥标号:" & Data.getdata(Data.FindValue("水泥标号2", "")) & "；", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(3)  细集料品种:" & IIf(Data.getdata(Data.FindValue("水泥标号2", "")) = 1, "普通砂", "轻砂") & "；", False)
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(4)  颗粒类型:" & Trim(Data.getdata(Data.FindValue("颗粒类型2", ""))) & "；", False)

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(5)  混凝土配筋:" & IIf(Data.getdata(Data.FindValue("混凝土配筋2", "")) = 1, "配筋", "天配筋") & "；", False)

                    WriteSpaceEx(10, False)
                    ' These flags are compared with the number 1, so the stored text must convert
                    ' to a number. Anything else selects the second label.
                    InsertLineStringEx("(6)  混凝土用途:" & IIf(Data.getdata(Data.FindValue("混凝土用途2", "")) = 1, "预制", "现浇") & "；", False)

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(7)  轻粗集料吸水率:" & Data.getdata(Data.FindValue("吸水率2", "")) & "%；", False)

                    WriteSpaceEx(10, False)
                    ' Only the first five characters of the slump text are printed.
                    InsertLineStringEx("(8)  坍落度:" & Left(Data.getdata(Data.FindValue("坍落度2", "")), 5) & "(mm)；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(9)  水泥密度:" & Data.getdata(Data.FindValue("水泥密度2", "")) & "(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(10) 轻粗集料的松散质量密度:" & Data.getdata(Data.FindValue("松散质量密度2", "")) & "(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(11) 轻粗集料的颗粒质量密度:" & Data.getdata(Data.FindValue("颗粒质量密度2", "")) & "(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(12) 砂的颗粒质量密度:" & Data.getdata(Data.FindValue("砂的颗粒密度2", "")) & "(kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx(")。", False)

                End If
            Case "FRMBSCONCRETE"
                ' In this section n counts printed items and is incremented before each one,
                ' unlike section one, where it holds the next number.
                Dim n As Long
                n = 0


                ' Eight truck and pump inputs are listed, in the order the results read them.
                If CDbl(Data.getdata(Data.FindValue("泵车和搅拌车数量计算", ""))) = 1 Then
                    WriteSpaceEx(10, False)
                    n = n + 1
                    InsertStringEx("(" & n & ")    混凝土浇灌量 Q", False)
                    InsertStringEx("=" & Data.getdata(Data.FindValue("混凝土浇灌量", "")) & "(m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("/h)；", False)
                    WriteSpaceEx(10, False)
                    n = n + 1
                    InsertStringEx("(" & n & ")    每台混凝土输送泵车最大排量Q", False)
                    Call WriteDownNote("max", False)
                    InsertStringEx("=" & Data.getdata(Data.FindValue("泵车最大排量", "")) & "(m", False)

                    Call WriteUpNote("3", False)
                    InsertLineStringEx("/h)；", False)
                    WriteSpaceEx(10, False)

                    n = n + 1
                    WriteZWL_U_D("(" & n & ")    泵送作业效率η=" & Data.getdata(Data.FindValue("泵送作业效率", "")) & "；", True, False)
                    WriteSpaceEx(10, False)


                    n = n + 1
                    WriteZWL_U_D("(" & n & ")    混凝土搅拌运输车容量V=" & Data.getdata(Data.FindValue("搅拌运输车容量", "")) & "(m#3#)；", True, False)
                    WriteSpaceEx(10, False)

                    n = n + 1
                    WriteZWL_U_D("(" & n & ")    搅拌运输车车速S&0&=" & Data.getdata(Data.FindValue("搅拌运输车车速", "")) & "(km/h)；", True, False)
                    WriteSpaceEx(10, False)

                    n = n + 1
                    WriteZWL_U_D("(" & n & ")    往返距离L=" & Data.getdata(Data.FindValue("往返距离", "")) & "(km)；", True, False)
                    WriteSpaceEx(10, False)

                    n = n + 1
                    WriteZWL_U_D("(" & n & ")    总停车时间Tt=" & Data.getdata(Data.FindValue("总停车时间", "")) & "(h)；", True, False)
                    WriteSpaceEx(10, False)

                    n = n + 1
                    WriteZWL_U_D("(" & n & ")    配管条件系数α&1&=" & Data.getdata(Data.FindValue("配管条件系数", "")) & "；", True, False)
                End If

                ' The pressure block continues numbering from the truck block. With the truck
                ' block off it starts at (1).
                If CDbl(Data.getdata(Data.FindValue("泵车输送能力计算", ""))) = 1 Then
                    WriteSpaceEx(10, False)
                    n = n + 1

                    InsertStringEx("(" & n & ")   泵车的最大泵压P", False)
                    Call WriteDownNote("max", False)
                    ' The pump pressure is entered in MPa and shown as that number × 10^6 Pa,
                    ' matching the conversion in the results.
                    InsertStringEx("=" & Data.getdata(Data.FindValue("泵车的最大泵压", "")) & "×10", False)
                    Call WriteUpNote("6", False)
                    InsertLineStringEx("(Pa)；", False)

                    WriteSpaceEx(10, False)
                    n = n + 1
                    InsertStringEx("(" & n & ")  混凝土平均流速v", False)
                    Call WriteDownNote("0", False)
                    InsertLineStringEx("=" & Data.getdata(Data.FindValue("混凝土平均流速", "")) & "(m/s)；", False)

                    WriteSpaceEx(10, False)

                    n = n + 1
                    InsertLineStringEx("(" & n & ")  混凝土坍落度S=" & Data.getdata(Data.FindValue("混凝土坍落度", "")) & "(mm)；", False)
                    WriteSpaceEx(10, False)

                    n = n + 1
                    InsertLineStringEx("(" & n & ")  混凝土输送管直径d=" & Data.getdata(Data.FindValue("混凝土输送管直径", "")) & "(mm)；", False)

                    WriteSpaceEx(10, False)

                    n = n + 1
                    InsertStringEx("(" & n & ")  水平配管的总长度　l", False)
                    Call WriteDownNote("1", False)
                    InsertStringEx("+l", False)

                    Call WriteDownNote("1", False)

                    InsertLineStringEx("+…=" & Data.getdata(Data.FindValue("混凝土水平配管的总长度", "")) & "(m)；", False)


                    WriteSpaceEx(10, False)
                    n = n + 1
                    InsertStringEx("(" & n & ")  垂直配管的总长度　h", False)
                    Call WriteDownNote("1", False)
                    InsertStringEx("+h", False)
                    Call WriteDownNote("1", False)

                    InsertLineStringEx("+…=" & Data.getdata(Data.FindValue("混凝土垂直配管的总长度", "")) & "(m)；", False)

                    WriteSpaceEx(10, False)
                    n = n + 1
                    InsertStringEx("(" & n & ")  软件根数　m=" & Data.getdata(Data.FindValue("混凝土软管根数", "")), False)
                    n = n + 1
                    InsertStringEx("    弯管个数　n", False)
                    Call WriteDownNote("1", False)
                    InsertStringEx("=" & Data.getdata(Data.FindValue("混凝土弯管个数", "")), False)

                    n = n + 1
                    InsertStringEx("    变径管个数　n", False)
                    Call WriteDownNote("2", False)

                    InsertLineStringEx("=" & Data.getdata(Data.FindValue("混凝土变径管个数", "")) & "；", False)

                    WriteSpaceEx(10, False)


                    n = n + 1
                    ' The four conversion lengths k, f, b and t are the multipliers in the
                    ' equivalent-length sum in the results.
                    InsertLineStringEx("(" & n & ")  每米垂直管的换算长度　k=" & Data.getdata(Data.FindValue("混凝土每米垂直管的换算长度", "")) & "(m)；", False)

                    WriteSpaceEx(10, False)

                    n = n + 1
                    InsertLineStringEx("(" & n & ")  每米软管的换算长度　f=" & Data.getdata(Data.FindValue("混凝土每米软管的换算长度", "")) & "(m)；", False)

                    WriteSpaceEx(10, False)

                    n = n + 1
                    InsertLineStringEx("(" & n & ")  每米弯管的换算长度　b=" & Data.getdata(Data.FindValue("混凝土每米弯管的换算长度", "")) & "(m)；", False)

                    WriteSpaceEx(10, False)

                    n = n + 1
                    InsertLineStringEx("(" & n & ")  每米变径管的换算长度　t=" & Data.getdata(Data.FindValue("混凝土每米变径管的换算长度", "")) & "(m)；", False)

                End If

            ' The three ratios are per unit of cement weight, and the moisture rates are percents.
            ' Concrete_Output scales all of them by the cement charge in item (6).
            Case "FRMTLLCONCRETE"

                WriteSpaceEx(10, False)

                InsertLineStringEx("(1)  砂与灰重量比:" & Data.getdata(Data.FindValue("砂与灰重量比", "")) & "；", False)

                WriteSpaceEx(10, False)

                InsertLineStringEx("(2)  碎石与灰重量比:" & Data.getdata(Data.FindValue("碎石与灰重量比", "")) & "；", False)
                WriteSpaceEx(10, False)

                InsertLineStringEx("(3)  水灰重量比:" & Data.getdata(Data.FindValue("水灰重量比", "")) & "；", False)

                WriteSpaceEx(10, False)

                InsertLineStringEx("(4)  砂含水率:" & Data.getdata(Data.FindValue("砂含水率", "")) & "%；", False)
                WriteSpaceEx(10, False)

                InsertLineStringEx("(5)  碎石含水率:" & Data.getdata(Data.FindValue("碎石含水率", "")) & "%；", False)

                WriteSpaceEx(10, False)
                InsertLineStringEx("(6)  水泥每次投料量:" & Data.getdata(Data.FindValue("水泥每次投料量", "")) & "(kg)。", False)

        End Select
        InsertLineStringEx("", False)
    End Sub
#End Region
    '第四部份
#Region "写计算书--计算结果输出"
    '***************************************************************** 
    ' 函数名    :Concrete_Output
    ' 参数      :
    ' 主要功能  :计算结果输出
    ' 返回值    :无
    '******************************************************************
    Private Sub Concrete_Output()
        Dim in_str As String
        Dim out_str As String
        Dim n As Long
        ' Each name in these lists is typed Double, because the As clause applies to every name
        ' before it.
        Dim out_1, out_2, out_3, out_4, out_5 As Double
        Dim campo_1, campo_2, campo_3, campo_4 As Double
        Dim campo_n_add As Integer
        Dim campo_r_1 As Double ' 泵车的最大泵压
        Dim campo_r_2 As Double '混凝土平均流速
        Dim campo_r_3 As Double '水平配管的总长度
        Dim campo_r_4 As Double '垂直配管的总长度
        Dim len_k As Double '每米垂直管的换算长度
        Dim len_f As Double '每米软管的换算长度
        Dim r As Double '每米弯管的换算长度
        Dim len_t As Double '每米变径管的换算长度
        Dim r_haze As Double
        Dim campo_r_haze_1 As Double
        Dim campo_r_haze_2 As Double
        Dim campo_r_haze_3 As Double
        Dim campo_region As Double '泵车的最大输送距离
        Dim campo_P As Double '泵送混凝土阻力
        Dim campo_n_1, campo_n_2, campo_n_3, campo_n_4, campo_n_5, campo_n_6 As Double
        Dim n_1, n_2, n_3, n_4, n_5, n_6 As Double
        Dim camp_500_1, camp_500_2, camp_500_3 As Double
        ' Section three heading, in the same heading-style bracket as section two.
        SetHead_2(False)
        WriteT2("三、计算结果", False)
        SetDefault(False)
        InsertLineStringEx("", False)
        Select Case UCase(mclsForm.Name)
            Case "FRMPHBCOMMON"
                If CDbl(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) <> 1 And CDbl(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) <> 1 Then
                    ' This branch expects fields 6, 7 and 8 as cement, stone and sand.
                    in_str = Data.getdata(Data.FindValue("计算结果", ""))

                    WriteSpaceEx(10, False)
                    InsertStringEx("(1)  混凝土试配强度f", False)
                    Call WriteDownNote("cu,0", False)
                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 1, ",")), "0.00") & "N/mm", False)
                    Call WriteUpNote("2", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(2)  水泥实际强度f", False)
                    Call WriteDownNote("ce", False)
                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & "N/mm", False)
                    Call WriteUpNote("2", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(3)  混凝土所需水灰比为W/C=" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00") & "；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(4)  每立方米混凝土的用水量m", False)
                    Call WriteDownNote("wo", False)
                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(5)  每立方米混凝土的水泥用量m", False)
                    Call WriteDownNote("co", False)
                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(6)  合理砂率β", False)
                    Call WriteDownNote("s", False)
                    InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 5, ",")), "0.00") & "%；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(7)  石子用量m", False)
                    Call WriteDownNote("go", False)
                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 7, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(8)  砂用量m", False)
                    Call WriteDownNote("so", False)
                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 8, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    ' Val returns 0 for non-numeric text, so an unreadable flag counts as no fly
                    ' ash here instead of raising an error.
                    If Val(Data.getdata(Data.FindValue("是否掺粉煤灰", ""))) = 1 Then
                        WriteSpaceEx(10, False)
                        InsertStringEx("(8)  粉煤灰用量m", False)
                        Call WriteDownNote("f", False)
                        InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 9, ",")), "0.00") & "kg/m", False)
                        Call WriteUpNote("3", False)
                        InsertLineStringEx("；", False)

                        ' The mix line orders cement, sand, stone, water, fly ash from fields 6,
                        ' 8, 7, 4, 9. The ratio below divides each by field 6 through Val.
                        Call WriteW("混凝土的基准配合比为: 水泥:砂:石子:水:粉煤灰=" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 8, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 7, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 9, ",")), "0"), True, True, True)
                        Call WriteW(" 重量比为: 水泥:砂:石子:水:粉煤灰=" & Format(c2dbl(Val(GetSubStr(in_str, 6, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 8, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 7, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 4, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 9, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & "。", True, True, True)

                    Else
                        ' Without fly ash this line still reads fields 6, 8 and 7.
                        Call WriteW("混凝土的基准配合比为: 水泥:砂:石子:水=" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 8, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 7, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0"), True, True, True)
                        Call WriteW(" 重量比为: 水泥:砂:石子:水=" & Format(c2dbl(Val(GetSubStr(in_str, 6, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 8, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 7, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 4, ",")) / Val(GetSubStr(in_str, 6, ","))), "0.00") & "。", True, True, True)
                    End If

                ElseIf Val(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) = 1 And Val(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) <> 1 Then
                    ' This branch expects field 1 as W/C, 2 water, 3 sand rate, 4 cement, 5 stone
                    ' and 6 sand.
                    in_str = Data.getdata(Data.FindValue("计算结果", ""))
                    WriteSpaceEx(10, False)
                    InsertLineStringEx("(1)  混凝土所需水灰比为W/C=" & Format(c2dbl(GetSubStr(in_str, 1, ",")), "0.00") & "；", False)


                    WriteSpaceEx(10, False)
                    InsertStringEx("(2)  每立方米混凝土的用水量m", False)

                    Call WriteDownNote("wo", False)
                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)


                    WriteSpaceEx(10, False)

                    InsertStringEx("(3)  每立方米混凝土的水泥用量m", False)

                    Call WriteDownNote("co", False)
                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)


                    WriteSpaceEx(10, False)

                    InsertStringEx("(4)  合理砂率β", False)

                    Call WriteDownNote("s", False)

                    InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00") & "%；", False)


                    WriteSpaceEx(10, False)

                    InsertStringEx("(5)  石子用量m", False)

                    Call WriteDownNote("go", False)

                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 5, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)


                    WriteSpaceEx(10, False)

                    InsertStringEx("(6)  砂用量m", False)

                    Call WriteDownNote("so", False)

                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)

                    InsertLineStringEx("；", False)

                    ' The impermeable mix is cement, sand, stone, water from fields 4, 6, 5, 2.
                    ' Each ratio is divided by field 4.
                    Call WriteW("混凝土的基准配合比为: 水泥:砂:石子:水=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 5, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0"), True, True, True)
                    Call WriteW("重量比为: 水泥:砂:石子:水=" & Format(c2dbl(Val(GetSubStr(in_str, 4, ",")) / Val(GetSubStr(in_str, 4, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 6, ",")) / Val(GetSubStr(in_str, 4, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 5, ",")) / Val(GetSubStr(in_str, 4, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 2, ",")) / Val(GetSubStr(in_str, 4, ","))), "0.00") & "。", True, True, True)

                ElseIf Val(Data.getdata(Data.FindValue("抗渗混凝土配合比", ""))) <> 1 And Val(Data.getdata(Data.FindValue("轻骨料混凝土配合比", ""))) = 1 Then
                    '轻骨料混凝土配合比
                    in_str = Data.getdata(Data.FindValue("计算结果", ""))
                    ' Here field 5 is the fine and field 6 the coarse lightweight aggregate, the
                    ' reverse of the impermeable branch.
                    WriteSpaceEx(10, False)

                    InsertLineStringEx("(1)  混凝土所需水灰比为W/C=" & Format(c2dbl(GetSubStr(in_str, 1, ",")), "0.00") & "；", False)


                    WriteSpaceEx(10, False)
                    InsertStringEx("(2)  每立方米混凝土的用水量m", False)

                    Call WriteDownNote("wo", False)

                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)

                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)

                    InsertStringEx("(3)  每立方米混凝土的水泥用量m", False)

                    Call WriteDownNote("co", False)

                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)

                    InsertLineStringEx("；", False)

                    WriteSpaceEx(10, False)
                    InsertStringEx("(4)  合理砂率β", False)

                    Call WriteDownNote("s", False)

                    InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00") & "%；", False)

                    WriteSpaceEx(10, False)

                    InsertStringEx("(5)  石子用量m", False)

                    Call WriteDownNote("go", False)

                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)
                    WriteSpaceEx(10, False)

                    InsertStringEx("(6)  砂用量m", False)

                    Call WriteDownNote("so", False)

                    InsertStringEx("=" & Format(c2dbl(GetSubStr(in_str, 5, ",")), "0.00") & "kg/m", False)
                    Call WriteUpNote("3", False)
                    InsertLineStringEx("；", False)

                    ' The lightweight mix orders cement, fine, coarse, water from fields 4, 5, 6,
                    ' 2.
                    Call WriteW("混凝土的基准配合比为: 水泥:轻细集料:轻粗集料:水=" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 5, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 6, ",")), "0") & ":" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0"), True, True, True)
                    Call WriteW("重量比为: 水泥:轻细集料:轻粗集料:水=" & Format(c2dbl(Val(GetSubStr(in_str, 4, ",")) / Val(GetSubStr(in_str, 4, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 5, ",")) / Val(GetSubStr(in_str, 4, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 6, ",")) / Val(GetSubStr(in_str, 4, ","))), "0.00") & ":" & Format(c2dbl(Val(GetSubStr(in_str, 2, ",")) / Val(GetSubStr(in_str, 4, ","))), "0.00") & "。", True, True, True)

                End If

            Case "FRMBSCONCRETE"

                If Val(Data.getdata(Data.FindValue("泵车和搅拌车数量计算", ""))) = 1 Then

                    ' The names map as follows: out_3 pour rate Q, out_2 pump maximum output Qmax,
                    ' out_4 efficiency η, out_1 truck volume V, out_5 truck speed S0, campo_1
                    ' round-trip distance L, campo_2 total stop time Tt, campo_3 piping
                    ' coefficient α1.
                    out_3 = Data.getdata(Data.FindValue("混凝土浇灌量", ""))
                    out_2 = Data.getdata(Data.FindValue("泵车最大排量", ""))
                    out_4 = Data.getdata(Data.FindValue("泵送作业效率", ""))
                    out_1 = Data.getdata(Data.FindValue("搅拌运输车容量", ""))
                    out_5 = Data.getdata(Data.FindValue("搅拌运输车车速", ""))
                    campo_1 = Data.getdata(Data.FindValue("往返距离", ""))
                    campo_2 = Data.getdata(Data.FindValue("总停车时间", ""))
                    campo_3 = Data.getdata(Data.FindValue("配管条件系数", ""))

                    ' Pump count = ceiling of Q/(Qmax·η). Int plus the equality test rounds up
                    ' only when there is a remainder. Example: Q = 100, Qmax = 90 and η = 0.6 give
                    ' 100/54 = 1.85, so 2 pumps; Q = 108 gives exactly 2. Qmax or η equal to zero
                    ' divides by zero.
                    If Int(out_3 / (out_2 * out_4)) = out_3 / (out_2 * out_4) Then
                        campo_n_add = Int(out_3 / (out_2 * out_4))
                    Else
                        campo_n_add = Int(out_3 / (out_2 * out_4)) + 1
                    End If

                    ' campo_3 is overwritten here. It held the piping coefficient α1 and now holds
                    ' the real pump output Q1 = Qmax·η·α1. Example: 90 × 0.6 × 0.85 = 45.9 m³/h.
                    campo_3 = out_2 * out_4 * campo_3

                    ' Trucks per pump = ceiling of Q1/V × (L/S0 + Tt): the output per hour times
                    ' the hours of one truck round trip, divided by the drum volume. A result that
                    ' is already whole is kept as is. Example: Q1 = 45.9, V = 6, L = 20 km, S0 =
                    ' 30 km/h and Tt = 0.5 h give 7.65 × 1.1667 = 8.925, rounded up to 9.
                    If Int(campo_3 / out_1 * (campo_1 / out_5 + campo_2)) = campo_3 / out_1 * (campo_1 / out_5 + campo_2) Then
                        campo_4 = Int(campo_3 / out_1 * (campo_1 / out_5 + campo_2))
                    Else
                        campo_4 = Int(campo_3 / out_1 * (campo_1 / out_5 + campo_2)) + 1
                    End If

                End If

                If Val(Data.getdata(Data.FindValue("泵车输送能力计算", ""))) = 1 Then


                    ' Units as the conversions below assume: pressure in MPa, flow speed in m/s,
                    ' slump and pipe diameter in mm.
                    campo_r_1 = Data.getdata(Data.FindValue("泵车的最大泵压", ""))
                    campo_r_2 = Data.getdata(Data.FindValue("混凝土平均流速", ""))
                    campo_r_haze_1 = Data.getdata(Data.FindValue("混凝土坍落度", ""))
                    campo_r_haze_2 = Data.getdata(Data.FindValue("混凝土输送管直径", ""))
                    ' Adhesion coefficient k1 = (3 − 0.01·S)·100 Pa, with S the slump in
                    ' centimetres. The input is in mm, hence the extra /10. Example: 150 mm → 15
                    ' cm → (3 − 0.15) × 100 = 285.
                    r_haze = (3 - 0.01 * campo_r_haze_1 / 10) * 100

                    ' Speed coefficient k2 = (4 − 0.01·S)·100, with the same centimetre slump.
                    ' Example: 150 mm gives 385.
                    campo_r_haze_3 = (4 - 0.01 * campo_r_haze_1 / 10) * 100

                    ' Maximum pumping distance L = Pmax·r / (2·(k1 + k2·(1 + t2/t1)·v0)·α0). The
                    ' code writes this as Pmax / ((2/r)·(k1 + k2·1.3·v0)·0.9). The entered
                    ' pressure is in MPa, so it is multiplied by 10^6 to get Pa. The pipe diameter
                    ' is in mm, so ×0.5/1000 turns it into a radius in metres. The report prints
                    ' t2/t1 = 0.3 (hence the 1.3) and α0 = 0.9. Example: 8 MPa, 125 mm pipe (r =
                    ' 0.0625, 2/r = 32), 150 mm slump (k1 = 285, k2 = 385) and v0 = 0.56 m/s give
                    ' 8e6 / (32 × (285 + 385 × 1.3 × 0.56) × 0.9) = 8e6 / 16280.06 ≈ 491.40 m.
                    ' Format rounds the result to two decimals, and the text is converted back to
                    ' Double on assignment. A zero diameter or zero coefficient sum divides by
                    ' zero.
                    campo_region = Format((campo_r_1 * 1000000) / ((2 / (campo_r_haze_2 * 0.5 / 1000) * (r_haze + campo_r_haze_3 * 1.3 * campo_r_2)) * 0.9), "##,##0.00")

                    campo_r_3 = Data.getdata(Data.FindValue("混凝土水平配管的总长度", ""))
                    campo_r_4 = Data.getdata(Data.FindValue("混凝土垂直配管的总长度", ""))
                    len_k = Data.getdata(Data.FindValue("混凝土每米垂直管的换算长度", ""))
                    len_f = Data.getdata(Data.FindValue("混凝土每米软管的换算长度", ""))
                    ' Here r is the per-bend conversion length b, not the pipe radius. The radius
                    ' is computed inline in the distance formula from the diameter.
                    r = Data.getdata(Data.FindValue("混凝土每米弯管的换算长度", ""))
                    len_t = Data.getdata(Data.FindValue("混凝土每米变径管的换算长度", ""))

                    campo_n_1 = Data.getdata(Data.FindValue("混凝土软管根数", ""))
                    campo_n_2 = Data.getdata(Data.FindValue("混凝土弯管个数", ""))
                    campo_n_3 = Data.getdata(Data.FindValue("混凝土变径管个数", ""))
                    ' Stop valves, Y pipes and distribution valves appear only in the pressure
                    ' loss, not in the equivalent length.
                    campo_n_4 = Data.getdata(Data.FindValue("混凝土管路截止阀个数", ""))
                    campo_n_5 = Data.getdata(Data.FindValue("混凝土Y形管个数", ""))
                    campo_n_6 = Data.getdata(Data.FindValue("混凝土分配阀个数", ""))
                    ' Equivalent horizontal length L = l + k·h + f·m + b·n1 + t·n2. Here campo_1
                    ' is reused and overwrites the round-trip distance read for the truck count.
                    ' This is why the truck block must run first. When this block is skipped,
                    ' field 4 of the stored result holds the round-trip distance instead, and it
                    ' is not printed. Example: l = 100, h = 30 with k = 4, one hose with f = 20,
                    ' four bends with b = 12, and one reducer with t = 16 give 100 + 120 + 20 + 48
                    ' + 16 = 304 m.
                    campo_1 = campo_r_3 + len_k * campo_r_4 + len_f * campo_n_1 + r * campo_n_2 + len_t * campo_n_3
                    ' Pumping pressure loss in MPa, built from per-item allowances. Horizontal
                    ' pipe adds 0.1 per 20 m and vertical pipe 0.1 per 5 m. Each bend adds 0.1,
                    ' each hose 0.2, each stop valve 0.8, each Y pipe 0.05 and each distribution
                    ' valve 0.08, plus a fixed 2.8. Example: 100 m horizontal, 30 m vertical, 4
                    ' bends, 1 hose and no valves give 0.5 + 0.6 + 0.4 + 0.2 + 2.8 = 4.5 MPa. The
                    ' result stays in MPa so it can be compared directly with the pump pressure as
                    ' entered.
                    campo_P = 0.1 * campo_r_3 / 20 + 0.1 * campo_r_4 / 5 + 0.1 * campo_n_2 + 0.2 * campo_n_1 + 0.8 * campo_n_4 + 0.05 * campo_n_5 + 0.08 * campo_n_6 + 2.8

                End If

                ' The results key is shared with the mix-design report, so storing here replaces
                ' whatever result that key held before.
                out_str = "计算结果"
                ' Field layout for the pumping report: 1 pump count, 2 trucks per pump, 3 maximum
                ' distance, 4 equivalent length, 5 pressure loss. Fields for a section that was
                ' not selected are 0.
                Data.SetValue(out_str, campo_n_add & "," & campo_4 & "," & campo_region & "," & campo_1 & "," & campo_P, "")

                n = 0
                ' The printed results are read back from the stored string, so each field index
                ' below must match the five-field layout just written.
                in_str = Data.getdata(Data.FindValue("计算结果", ""))
                If Val(Data.getdata(Data.FindValue("泵车和搅拌车数量计算", ""))) = 1 Then
                    WriteSpaceEx(10, False)

                    n = n + 1
                    ' Pump and truck counts are printed as stored text with no formatting, which
                    ' suits their whole-number values.
                    WriteZWL_U_D("(" & n & ")  混凝土输送泵车需台数N&0&=" & GetSubStr(in_str, 1, ",") & "(台)；", True, False)

                    WriteSpaceEx(10, False)
                    n = n + 1
                    WriteZWL_U_D("(" & n & ")  每台输送泵需配备搅拌运输车台数N=" & GetSubStr(in_str, 2, ",") & "(台)；", True, False)

                    WriteSpaceEx(10, False)
                    n = n + 1

                    ' The two text fields are multiplied as numbers, so 2 pumps × 9 trucks prints
                    ' 18.
                    WriteZWL_U_D("(" & n & ")  共需配备搅拌运输车:" & GetSubStr(in_str, 2, ",") * GetSubStr(in_str, 1, ",") & "(台)；", True, False)


                End If

                If Val(Data.getdata(Data.FindValue("泵车输送能力计算", ""))) = 1 Then

                    WriteSpaceEx(10, False)
                    n = n + 1
                    If n = 1 Then
                        InsertStringEx("(1)  泵车最大输送距离L", False)
                    Else
                        InsertStringEx("(" & n & ")  泵车最大输送距离L", False)
                    End If
                    Call WriteDownNote("max", False)

                    ' Field 3 already holds a two-decimal value because of the Format applied when
                    ' the distance was computed. Formatting again only fixes the display at two
                    ' decimals.
                    InsertLineStringEx("=" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00") & "m", False)

                    WriteSpaceEx(10, False)
                    n = n + 1
                    ' Field 4 is the equivalent length when this block runs. Example: 304.00 m.
                    InsertLineStringEx("(" & n & ")  配管的水平换算长度　L＝" & Format(c2dbl(GetSubStr(in_str, 4, ",")), "0.00") & "m", False)

                    WriteSpaceEx(10, False)
                    n = n + 1
                    ' Field 5 is the pressure loss in MPa. Example: 4.50 MPa.
                    InsertLineStringEx("(" & n & ")   泵送混凝土阻力　P＝" & Format(c2dbl(GetSubStr(in_str, 5, ",")), "0.00") & "MPa", False)

                    WriteSpaceEx(10, False)
                    ' Equal lengths count as failing, because only a strictly larger distance
                    ' passes. Example: 491.40 m against 304 m passes.
                    If Val(GetSubStr(in_str, 3, ",")) > Val(GetSubStr(in_str, 4, ",")) Then
                        ' The conclusion prints the stored texts as they are. The distance carries
                        ' two decimals, and the length appears with whatever precision the Double
                        ' produced.
                        Call WriteW("经过计算得到最大水平输送距离" & GetSubStr(in_str, 3, ",") & "(m)," & "大于配管的水平换算长度" & GetSubStr(in_str, 4, ",") & "(m)," & "所以满足要求!", True, True, True)
                    Else
                        Call WriteW("经过计算得到最大水平输送距离" & GetSubStr(in_str, 3, ",") & "(m)," & "不大于配管的水平换算长度" & GetSubStr(in_str, 4, ",") & "(m)," & "所以不满足要求!", False, True, True)
                    End If

                    WriteSpaceEx(10, False)
                    ' Compares the pump pressure as entered in MPa with the loss in MPa. Example:
                    ' 8 > 4.5 passes. This uses the local value read above, not the stored string.
                    If campo_r_1 > Val(GetSubStr(in_str, 5, ",")) Then
                        Call WriteW("经过计算得到混凝土泵送的换算压力损失为" & GetSubStr(in_str, 5, ",") & "(MPa),小于混凝土泵的最大出口压力,所以满足要求!", True, True, True)
                    Else
                        Call WriteW("经过计算得到混凝土泵送的换算压力损失为" & GetSubStr(in_str, 5, ",") & "(MPa),大于混凝土泵的最大出口压力,所以不满足要求!", False, True, True)
                    End If
                End If
            Case "FRMTLLCONCRETE"

                ' The names map as follows: n_1 sand-to-cement ratio, n_2 stone-to-cement ratio,
                ' n_3 water-to-cement ratio, n_4 sand moisture %, n_5 stone moisture %, n_6 cement
                ' per batch in kg.
                n_1 = Data.getdata(Data.FindValue("砂与灰重量比", ""))
                n_2 = Data.getdata(Data.FindValue("碎石与灰重量比", ""))
                n_3 = Data.getdata(Data.FindValue("水灰重量比", ""))
                n_4 = Data.getdata(Data.FindValue("砂含水率", ""))
                n_5 = Data.getdata(Data.FindValue("碎石含水率", ""))
                n_6 = Data.getdata(Data.FindValue("水泥每次投料量", ""))
                ' Batch quantities for one drum, scaled from the cement charge by the weight
                ' ratios. Sand and stone are weighed wet. Example: 50 kg cement, sand ratio 2.3 at
                ' 3% gives 50 × 2.3 × 1.03 = 118.45 kg.
                camp_500_1 = n_6 * n_1 * (1 + n_4 / 100)
                ' Example: stone ratio 4.2 at 1% gives 50 × 4.2 × 1.01 = 212.1 kg.
                camp_500_2 = n_6 * n_2 * (1 + n_5 / 100)
                ' Water is reduced by the moisture the wet sand and stone bring in. Example: 50 ×
                ' 0.55 − 3.45 − 2.1 = 21.95 kg.
                camp_500_3 = n_6 * n_3 - n_6 * n_1 * n_4 / 100 - n_6 * n_2 * n_5 / 100
                out_str = "计算结果"
                ' Layout for the batching result: 1 wet sand, 2 wet stone, 3 added water, all in
                ' kg per batch.
                Data.SetValue(out_str, camp_500_1 & "," & camp_500_2 & "," & camp_500_3, "")

                in_str = Data.getdata(Data.FindValue("计算结果", ""))


                WriteSpaceEx(10, False)

                ' The cement charge is printed from the input key rather than the stored result,
                ' because cement is neither scaled nor adjusted for moisture.
                InsertLineStringEx("(1)  水泥每次投料量:" & Data.getdata(Data.FindValue("水泥每次投料量", "")) & "(kg)；", True)

                WriteSpaceEx(10, False)

                InsertLineStringEx("(2)  砂每次投料量:" & Format(c2dbl(GetSubStr(in_str, 1, ",")), "0.00") & "(kg)；", True)
                WriteSpaceEx(10, False)

                InsertLineStringEx("(3)  碎石每次投料量:" & Format(c2dbl(GetSubStr(in_str, 2, ",")), "0.00") & "(kg)；", True)

                WriteSpaceEx(10, False)
                ' The printed water is field 3, already reduced by the moisture the wet sand and
                ' stone bring in. High moisture rates can make it negative.
                InsertLineStringEx("(4)  水每次投料量:" & Format(c2dbl(GetSubStr(in_str, 3, ",")), "0.00") & "(kg)。", True)


        End Select
        ' A closing blank line follows section three for every form name, including names that
        ' matched no case.
        InsertLineStringEx("", False)

    End Sub
#End Region
End Class
