' Builds aluminium-formwork support calculation reports for a floor slab or a beam and writes them
' into a rich-text document. WriteJiSuanShu passes an index to Write_Jing_Book, which picks the
' slab or beam writer. Each writer reads named inputs and works out every load, stress, deflection
' and post-stability value first. It then writes the report section by section, quoting those
' values and giving a pass or fail line for each check. The writers share the global gblnOpt flag,
' which any failed check clears and which decides the closing summary line, and the inherited
' writing routines, whose text style is set by SetHead_2 or SetDefault before each block.
Imports MyNet.CommonClass
Imports DevExpress.XtraTreeList.Nodes
Imports MyNet.ErrClass
Imports System.Math
Partial Public Class Jsj_LMB
	Inherits ClsBK
	''' <summary>
	''' Puts the diagram picture into the slab report, but only when the picture file exists under
	''' strPath.
	''' </summary>
	Dim PowerBmp As New InsertBmp
	Dim IndexLian As Integer
	Dim NumBigPole As Integer
	Dim ff1_strength As Single
	Dim ff2_strength As Single

	''写计算书
	Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String, ByVal Index As Integer)
		Call Write_Jing_Book(strPath, strWork, Index)

		' The writers only ever set gblnOpt to False. A report cut short by the early exit skips
		' its later checks, so those checks cannot clear the flag before this test.
		If gblnOpt Then
			WriteW("铝模板支撑计算满足要求！", True, True, True)
		End If
		PowerBmp = Nothing
	End Sub

	''按类型写铝模板支撑计算书
	Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String, ByVal Index As Integer)
		Dim nFileNum As Integer
		Dim RetMyRecht As MyRechTxt2
		RetMyRecht = frmTestMyControl.MyRechTxt1

		' Index 1 writes the slab report and 2 writes the beam report. Any other value writes no
		' report body, although WriteJiSuanShu may still add its summary line.
		Select Case Index
			Case 1
				Call WriteSlabJSS_LMB(nFileNum, strPath)
			Case 2
				Call WriteBeamJSS_LMB(nFileNum, strPath)
		End Select
		RetMyRecht = Nothing
	End Sub

	Private Sub WriteSlabJSS_LMB(ByVal nFileNum As Integer, ByVal strPath As String)
		Dim strTitle As String = ""
		''1.楼板参数
		Dim A_001 As Single '''楼板跨度
		Dim A_002 As Single '''楼板厚度
		Dim A_003 As Single '''模板单元长度
		Dim A_004 As Single '''模板单元宽度
		Dim A_005 As Integer
		Dim A_007 As Single
		Dim A_008 As Single
		Dim A_0010 As Integer
		Dim A_0011 As Single
		Dim A_0012 As Single
		Dim A_0013 As Single
		Dim A_0014 As Single
		Dim A_0015 As Single
		Dim A_0016 As Single
		Dim A_0017 As Single
		Dim A_0018 As Single
		Dim A_0019 As Single
		Dim A_0020 As Single
		Dim A_0021 As Integer
		Dim A_0022 As Single
		Dim A_0023 As Single
		Dim A_0024 As Single
		Dim A_0025 As Single
		Dim A_0026 As Single
		Dim A_0027 As Single '''立柱上插管直径
		Dim A_0028 As Single '''立柱上插管壁厚
		Dim A_0029 As Single '''立柱下套管直径
		Dim A_0030 As Single '''立柱下套管壁厚
		Dim A_0031 As Single '''立柱插销直径
		Dim A_0032 As Single '''铝合金模板自重
		Dim A_0033 As Single '''混凝土自重
		Dim A_0034 As Single '''钢筋自重
		Dim A_0035 As Single '''施工荷载
		Dim A_0036 As Single '''结构重要性系数
		Dim A_0037 As Single '''模板剪切强度
		Dim A_0038 As Single '''模板抗弯强度
		Dim A_0039 As Single '''模板弹性模量
		Dim A_0040 As Single '''龙骨剪切强度
		Dim A_0041 As Single '''龙骨抗弯强度
		Dim A_0042 As Single '''龙骨弹性模量
		Dim ZergeJ_01 As Single, QEN_02 As Single, QPQ_03 As Single, NU_04 As Single, Mpq_N_05 As Single, Fz_07 As Single
		Dim Sig_Mpq_08 As Single, Vpq_N_09 As Single, Sig_V_010 As Single, vpq_011 As Single, Sig_Mpq_012 As Single, Vpq_N_013 As Single, Sig_V_014 As Single, Fz_011 As Single
		Dim Sig_Mpq_016 As Single
		Dim RetMyRecht As MyRechTxt2, Vu_09 As Single, I_020 As Single, A2_021 As Single, A_022 As Single
		Dim ht_023 As Single, R_024 As Single, br_N_025 As Single, dt_026 As Single, C_027 As Single
		Dim Br_N_028 As Single, Fc_028 As Single, Frc_028 As Single, Alfa1_N_029 As Single, Mu_N_029 As Single, R1_030 As Single, Sig_N_031 As Single
		Dim Sig_Mpq_032 As Single, Sig_Mpq_034 As Single, Sig_Mpq_036 As Single
		Dim D_Out As Single, D_In As Single

		' Each input is looked up by its label text. Val reads only the leading numeric part, so a
		' missing or non-numeric entry becomes 0 and flows into the formulas below.
		A_001 = CSng(Val(getdata(FindValue("楼板跨度", ""))))
		A_002 = CSng(Val(getdata(FindValue("楼板厚度", ""))))
		A_003 = CSng(Val(getdata(FindValue("模板单元长度", ""))))
		A_004 = CSng(Val(getdata(FindValue("模板单元宽度", ""))))

		A_005 = CInt(Val(getdata(FindValue("铝模板截面参数自定义", ""))))
		A_007 = CSng(Val(getdata(FindValue("铝模板截面参数惯性矩", ""))))
		A_008 = CSng(Val(getdata(FindValue("铝模板截面参数抵抗矩", ""))))

		A_0010 = CInt(Val(getdata(FindValue("主龙骨截面自定义", ""))))
		A_0011 = CSng(Val(getdata(FindValue("主龙骨惯性矩", ""))))
		A_0012 = CSng(Val(getdata(FindValue("主龙骨抵抗矩", ""))))
		A_0013 = CSng(Val(getdata(FindValue("主龙骨顶宽", ""))))
		A_0014 = CSng(Val(getdata(FindValue("主龙骨底宽", ""))))
		A_0015 = CSng(Val(getdata(FindValue("主龙骨高", ""))))
		A_0016 = CSng(Val(getdata(FindValue("主龙骨顶厚", ""))))
		A_0017 = CSng(Val(getdata(FindValue("主龙骨侧面厚", ""))))
		A_0018 = CSng(Val(getdata(FindValue("主龙骨连接件截面积", ""))))
		A_0019 = CSng(Val(getdata(FindValue("主龙骨销钉直径", ""))))
		A_0020 = CSng(Val(getdata(FindValue("主龙骨销钉间距", ""))))

		A_0021 = CInt(Val(getdata(FindValue("是否计算阴角模板", ""))))
		A_0022 = CSng(Val(getdata(FindValue("阴角模板截面宽度", ""))))
		A_0023 = CSng(Val(getdata(FindValue("阴角模板截面厚度", ""))))

		A_0024 = CSng(Val(getdata(FindValue("支撑立杆横向间距", ""))))
		A_0025 = CSng(Val(getdata(FindValue("支撑立杆纵向间距", ""))))
		A_0026 = CSng(Val(getdata(FindValue("最大步距", ""))))
		A_0027 = CSng(Val(getdata(FindValue("立柱上插管直径", ""))))
		A_0028 = CSng(Val(getdata(FindValue("立柱上插管壁厚", ""))))
		A_0029 = CSng(Val(getdata(FindValue("立柱下套管直径", ""))))
		A_0030 = CSng(Val(getdata(FindValue("立柱下套管壁厚", ""))))
		A_0031 = CSng(Val(getdata(FindValue("立柱插销直径", ""))))

		A_0032 = CSng(Val(getdata(FindValue("铝合金模板自重", ""))))
		A_0033 = CSng(Val(getdata(FindValue("混凝土自重", ""))))
		A_0034 = CSng(Val(getdata(FindValue("钢筋自重", ""))))
		A_0035 = CSng(Val(getdata(FindValue("施工荷载", ""))))
		A_0036 = CSng(Val(getdata(FindValue("结构重要性系数", ""))))
		A_0037 = CSng(Val(getdata(FindValue("模板剪切强度", ""))))
		A_0038 = CSng(Val(getdata(FindValue("模板抗弯强度", ""))))
		A_0039 = CSng(Val(getdata(FindValue("模板弹性模量", ""))))
		A_0040 = CSng(Val(getdata(FindValue("龙骨剪切强度", ""))))
		A_0041 = CSng(Val(getdata(FindValue("龙骨抗弯强度", ""))))
		A_0042 = CSng(Val(getdata(FindValue("龙骨弹性模量", ""))))

		'2.模板计算
		ZergeJ_01 = CSng(A_0036 * (1.3 * (A_0032 + (A_0033 + A_0034) * (A_002 / 1000)) + 1.5 * A_0035)) '面荷载
		' Unfactored surface load. It keeps the construction load in, and the panel and main joist
		' deflection checks use it.
		QEN_02 = A_0032 + (A_0033 + A_0034) * (A_002 / 1000) + A_0035  '恒荷载标准值
		' Converts the surface load to a line load on one panel strip of width A_004 mm. For a 400
		' mm panel, 8.056·0.4 = 3.222 kN/m.
		QPQ_03 = ZergeJ_01 * A_004 / 1000  '线荷载设计值
		NU_04 = (A_0032 + (A_0033 + A_0034) * A_002 / 1000 + A_0035) * A_004 / 1000  '线荷载标准值
		' Panel is treated as simply supported over its length A_003 mm, converted to m. For 1100
		' mm, 3.222·1.1²/8 ≈ 0.487 kN·m.
		Mpq_N_05 = CSng(QPQ_03 * ((A_003 / 1000) ^ 2) / 8)
		' Multiplying by 10⁶ turns kN·m into N·mm. W is in cm³, and ×1000 turns it into mm³, so
		' the stress comes out in N/mm².
		Fz_07 = Mpq_N_05 * 1000 * 1000 / (A_008 * 1000)
		Sig_Mpq_08 = CSng(5 * NU_04 * ((A_003) ^ 4) / (384 * A_0039 * A_007 * 10000)) '挠度
		' Main joist load uses the lateral post spacing A_0024 (m) as its tributary width. The
		' joist spans the longitudinal spacing A_0025 (m).
		Vpq_N_09 = ZergeJ_01 * A_0024 ''主龙骨线荷载设计值
		vpq_011 = QEN_02 * A_0024 ''主龙骨线荷载标准值
		Sig_Mpq_012 = Vpq_N_09 * A_0025 * A_0025 / 8
		' Same unit conversion as the panel stress: M from kN·m to N·mm, and W from cm³ to mm³.
		Sig_V_014 = Sig_Mpq_012 * 1000 * 1000 / (A_0012 * 1000)
		' The span is converted from m to mm before taking the fourth power, so the deflection is
		' in mm, consistent with the L/400 limit used later.
		Sig_Mpq_016 = CSng(5 * vpq_011 * ((A_0025 * 1000) ^ 4) / (384 * A_0042 * A_0011 * 10000)) '挠度
		'3.主龙骨计算
		Alfa1_N_029 = ZergeJ_01 * A_0024 * A_0025 / 2
		R1_030 = A_0018
		' A zero or negative connector area is replaced by a tiny area so the division cannot
		' fail. The stress then becomes very large and the check fails.
		If R1_030 <= 0 Then
			R1_030 = 0.0001
		End If
		Sig_N_031 = Alfa1_N_029 * 1000 / R1_030
		' Shear area of one round joist pin, πd²/4, in mm².
		dt_026 = CSng(3.14159 * A_0019 * A_0019 / 4)
		' The pin carries the load of one panel area (A_003 × A_004, converted to m²). ×1000 turns
		' kN into N, giving N/mm².
		Vu_09 = ZergeJ_01 * (A_003 / 1000) * (A_004 / 1000) * 1000 / dt_026
		' Post top force repeats the surface-load expression times the tributary area. It equals
		' twice the connector force above.
		Vpq_N_013 = CSng(A_0036 * (1.3 * (A_0032 + (A_0033 + A_0034) * (A_002 / 1000)) + 1.5 * A_0035) * A_0024 * A_0025) '立杆顶部最大压力
		' Eccentric moment in kN·m: the post force times an offset of half the upper tube diameter
		' (mm converted to m).
		Frc_028 = Vpq_N_013 * A_0027 / 2 / 1000 '立杆偏心弯矩
		' D_Out and D_In are reused: first for the upper tube, whose hollow-circle inertia
		' π(D⁴−d⁴)/64 is in mm⁴, then for the lower tube.
		D_Out = A_0027
		D_In = A_0027 - 2 * A_0028
		I_020 = CSng(3.14159 * (D_Out * D_Out * D_Out * D_Out - D_In * D_In * D_In * D_In) / 64)  '''主柱上插管
		' From here on, D_Out and D_In describe the lower tube. The radius of gyration, area and
		' section modulus below all belong to it.
		D_Out = A_0029
		D_In = A_0029 - 2 * A_0030
		A_022 = CSng(3.14159 * (D_Out * D_Out * D_Out * D_Out - D_In * D_In * D_In * D_In) / 64)  '''主柱下套管
		' Radius of gyration of a hollow circle, √(D²+d²)/4, in mm.
		ht_023 = CSng(((D_Out * D_Out + D_In * D_In) ^ 0.5) / 4)
		R_024 = CSng(3.14159 * (D_Out * D_Out - D_In * D_In) / 4) '横截面积
		' Section modulus of the hollow circle, π(D⁴−d⁴)/(32D), in mm³, used for the bending term
		' of the post stress.
		A2_021 = CSng(3.14159 * (D_Out * D_Out * D_Out * D_Out - D_In * D_In * D_In * D_In) / D_Out / 32)
		' n is the ratio of lower-tube to upper-tube inertia. μ = √((1+n)/2), so equal tubes (n=1)
		' give μ=1, and a stiffer lower tube gives μ>1.
		br_N_025 = A_022 / I_020

		Mu_N_029 = CSng(((1 + br_N_025) / 2) ^ 0.5)
		' Slenderness λ = μ·h/i, with the step A_0026 converted from m to mm to match i. For
		' example, μ=1, h=1.5 m and i=16 mm give λ ≈ 93.8.
		C_027 = Mu_N_029 * A_0026 * 1000 / ht_023
		' The stability coefficient printed as φx comes from yTable for this slenderness. A
		' non-positive result is forced to a tiny value so the later division cannot fail.
		Br_N_028 = CSng(yTable.Getφ3(C_027, -1))
		If Br_N_028 <= 0 Then
			Br_N_028 = 0.0001
		End If
		' The value printed as N_EX is computed straight from the lower-tube area and λ², then
		' divided by 1000 to give kN. The same constant expression is used in the beam report.
		Fc_028 = CSng(2033138.4372612007 * R_024 / (C_027 ^ 2) / 1000) '直接计算
		' Combined stress: axial N/(φA) plus bending M/W, amplified by 1/(1−0.8N/N_EX), with β
		' fixed at 1.0. γ0 is already inside the post force through the surface load, so it is not
		' applied again here.
		Sig_Mpq_032 = CSng(Vpq_N_013 * 1000 / (Br_N_028 * R_024) + 1.0 * Frc_028 * 1000 * 1000 / A2_021 / (1 - 0.8 * Vpq_N_013 / Fc_028))
		' Sig_Mpq_034 is the pin cross-section area. Sig_Mpq_036 is the bearing area 2·d·t, where
		' the pin bears on both walls of the lower tube.
		Sig_Mpq_034 = CSng(3.14159 * A_0031 ^ 2 / 4)
		Sig_Mpq_036 = 2 * A_0031 * A_0030
		' The post force is shared by two shear planes of the pin, hence the factor 2 in the area.
		Sig_V_010 = Vpq_N_013 * 1000 / (2 * Sig_Mpq_034) '插销抗剪
		Fz_011 = Vpq_N_013 * 1000 / Sig_Mpq_036 '端面承压

		'-----------开始写计算书--------
		'5、计算书
		RetMyRecht = frmTestMyControl.MyRechTxt1


		' Writing starts here. Text in the strings uses # pairs around exponents (cm#4#, 10#6#)
		' and & pairs around subscripts (q&g&, N&EX&).
		WriteT1("楼板铝模板支撑计算书", False)

		SetHead_2(False)
		WriteZWL("第一节、计算编制依据", True, False)
		SetDefault(False)
		WriteZWL("1.《组合铝合金模板工程技术规程》(JGJ386-2016)", True, False)
		WriteZWL("2.《建筑施工模板安全技术规范》(JGJ162-2008)", True, False)
		WriteZWL("3.《铝合金结构设计规范》(GB50429-2007)", True, False)
		WriteZWL("4.《建筑结构可靠性设计统一标准》(GB50068-2018)", True, False)
		WriteZWL("5.《建筑施工脚手架安全技术统一标准》(GB51210-2016)", True, False)
		WriteZWL("6.《建筑结构荷载规范》(GB 50009-2012)", True, False)
		WriteZWL("7.《混凝土结构设计规范》(GB50010-2010)", True, False)
		WriteZWL("8.《混凝土结构工程施工规范》(GB50666-2011)", True, False)
		WriteZWL("9.《钢结构设计标准》(GB50017-2017)", True, False)
		WriteZWL("10.《施工脚手架通用规范》GB55023-2022", True, False)

		SetHead_2(False)
		WriteZWL("第二节、计算参数信息", True, False)
		SetDefault(False)
		WriteZWL("1.模板搭设参数", True, False)
		WriteZWL_U_D("  楼板跨度为" & Format(A_001, "###0.0") & "m，楼板厚度为" & Format(A_002, "###0.0") & "mm", True, False)
		WriteZWL_U_D("  铝合金模板长度" & Format(A_003, "###0.0") & "mm, 宽度" & Format(A_004, "###0.0") & "mm", True, False)
		WriteZWL_U_D("  支模体系最大步距" & Format(A_0026, "###0.0") & "m,立杆纵向间距为" & Format(A_0025, "###0.0") & "m，横向间距为" & Format(A_0024, "###0.0") & "m", True, False)
		WriteZWL("2.构件参数", True, False)
		WriteZWL_U_D("  支撑参数：插管选用" & Format(A_0027, "###0.0") & "×" & Format(A_0028, "###0.00") & "mm，套管选用" & Format(A_0029, "###0.0") & "×" & Format(A_0030, "###0.00") & "mm", True, False)
		WriteZWL_U_D("  铝模板截面惯性矩I=" & Format(A_007, "###0.00") & " cm#4#，截面抵抗矩W=" & Format(A_008, "###0.00") & " cm#3#", True, False)
		WriteZWL_U_D("  主龙骨截面惯性矩I=" & Format(A_0011, "###0.00") & " cm#4#，截面抵抗矩W=" & Format(A_0012, "###0.00") & " cm#3#", True, False)
		WriteZWL("3.荷载参数", True, False)
		WriteZWL_U_D("  新浇混凝土自重标准值 " & Format(A_0033, "###0.0") & " kN/m#3#", True, False)
		WriteZWL_U_D("  钢筋自重标准值 " & Format(A_0034, "###0.0") & " kN/m#3#", True, False)
		WriteZWL_U_D("  铝合金模板自重标准值 " & Format(A_0032, "###0.0") & " kN/m#2#", True, False)
		WriteZWL_U_D("  施工荷载标准值 " & Format(A_0035, "###0.0") & " kN/m#2#", True, False)
		WriteZWL_U_D("  结构重要性系数 " & Format(A_0036, "###0.0"), True, False)
		WriteZWL_U_D("  模板剪切强度 " & Format(A_0037, "###0.0") & " N/mm#2#", True, False)
		WriteZWL_U_D("  模板抗弯强度 " & Format(A_0038, "###0.0") & " N/mm#2#", True, False)
		WriteZWL_U_D("  模板弹性模量 " & Format(A_0039, "###0.0") & " N/mm#2#", True, False)
		WriteZWL_U_D("  龙骨剪切强度 " & Format(A_0040, "###0.0") & " N/mm#2#", True, False)
		WriteZWL_U_D("  龙骨抗弯强度 " & Format(A_0041, "###0.0") & " N/mm#2#", True, False)
		WriteZWL_U_D("  龙骨弹性模量 " & Format(A_0042, "###0.0") & " N/mm#2#", True, False)
		' Dir returns an empty string when the picture file is absent. In that case both the
		' picture and its caption are left out.
		If Dir(strPath & "BMP\LvSlab1.png") <> "" Then
			WriteSpace(16, False)
			PowerBmp.Pow_InsertBmpFile((strPath & "BMP\LvSlab1.png"), 90, 90, True, False)
			RetMyRecht.InsertLineString("           楼板铝模板支撑简图", False)
		End If

		SetHead_2(False)
		WriteZWL("第三节、铝合金模板强度和刚度验算", True, False)
		SetDefault(False)
		WriteZWL("1.铝合金模板强度", True, False)
		WriteZWL_U_D("  模板及支架的强度验算时按简支受力计算，", True, False)

		' The load formula is printed across this call and the next. Only the second call ends the
		' line.
		WriteZW_U_D("  面荷载 P=" & Format(A_0036, "###0.0") & "×[1.3×(" & Format(A_0032, "###0.00") & "+" & Format(A_0033 + A_0034, "###0.00"), False, False)
		WriteZWL_U_D("×" & Format(A_002 / 1000, "###0.00") & ")+1.5×" & Format(A_0035, "###0.00") & "] = " & Format(ZergeJ_01, "###0.00") & " kN/m#2#", True, False)

		WriteZWL_U_D("  线荷载q = " & Format(ZergeJ_01, "###0.00") & "×" & Format(A_004, "###0.0") & "/1000 = " & Format(QPQ_03, "###0.00") & " kN/m", True, False)
		WriteZWL_U_D("  跨中最大弯矩为", True, False)
		WriteZWL_U_D("  M = ql#2#/8 =" & Format(QPQ_03, "###0.00") & "×" & Format(A_003 / 1000, "###0.00") & "#2#/8=" & Format(Mpq_N_05, "###0.000") & " kN•m", True, False)
		WriteZWL_U_D("  最大弯曲应力:", True, False)
		WriteZWL_U_D("  σ= M/W= " & Format(Mpq_N_05, "###0.000") & "×10#6#/(" & Format(A_008, "###0.00") & "×1000)=" & Format(Fz_07, "###0.00") & " N/mm2", True, False)
		' Each check follows the same pattern. On pass, WriteW gets True,True,False. On fail, it
		' gets False,True,True and gblnOpt is cleared, which later suppresses the overall pass
		' line.
		If Fz_07 <= A_0038 Then
			WriteW("    σ<[f]=" & Format(A_0038, "###0.00") & " N/mm#2#,满足设计要求!", True, True, False)
		Else
			WriteW("    σ>[f]=" & Format(A_0038, "###0.00") & " N/mm#2#,不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)
		WriteZWL("2.铝合金模板挠度", True, False)
		WriteZWL_U_D("  铝合金模板挠度应满足：v =  5q&g&L#4#/384EI&x& ≤[v]", True, False)
		WriteZW_U_D("  q&g& =(" & Format(A_0032, "###0.00") & " + " & Format(A_0033 + A_0034, "###0.00") & "×" & Format(A_002 / 1000, "###0.00"), False, False)
		WriteZWL_U_D(" + " & Format(A_0035, "###0.00") & ")×" & Format(A_004 / 1000, "###0.00") & "=" & Format(NU_04, "###0.00") & " kN/m", True, False)
		WriteZWL_U_D("  计算得：v=5×" & Format(NU_04, "###0.00") & "×" & Format(A_003, "###0.00") & "#4#/(384×" & Format(A_0039, "###0.00") & "×" & Format(A_007 * 10000, "###0.00") & ")=" & Format(Sig_Mpq_08, "###0.000") & " mm", True, False)
		' Allowable panel deflection is the panel length in mm divided by 400. For 1100 mm, the
		' limit is 2.75 mm.
		If Sig_Mpq_08 <= A_003 / 400 Then
			WriteW("    v < [v]=" & Format(A_003, "###0.00") & "/400,满足设计要求!", True, True, False)
		Else
			WriteW("    v > [v]=" & Format(A_003, "###0.00") & "/400,不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)

		SetHead_2(False)
		WriteZWL("第四节、楼面主龙骨强度和刚度验算", True, False)
		SetDefault(False)

		' When yFuncTestAccount returns True, the report ends right after this section heading.
		' None of the remaining checks are written, and none of them can clear gblnOpt.
		If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
			Exit Sub
		End If

		WriteZWL("1.主龙骨强度", True, False)
		WriteZWL_U_D("  楼面主龙骨设置在两根立柱之间，最大长度" & Format(A_0025, "###0.00") & "m，主龙骨最大间距为" & Format(A_0024, "###0.00") & "m；", True, False)
		WriteZWL_U_D("  主龙骨抗弯截面系数W=" & Format(A_0012, "###0.00") & " cm3，转动惯量Ix=" & Format(A_0011, "###0.00") & " cm4；", True, False)
		WriteZWL_U_D("  主龙骨上受到的线荷载为:", True, False)
		WriteZWL_U_D("  q = Pb = " & Format(ZergeJ_01, "###0.00") & "×" & Format(A_0024, "###0.00") & "=" & Format(Vpq_N_09, "###0.00") & " kN/m", True, False)
		WriteZWL_U_D("  M =  ql#2#/8 = " & Format(Vpq_N_09, "###0.00") & "×" & Format(A_0025, "###0.00") & "#2#/8 = " & Format(Sig_Mpq_012, "###0.00") & " kN.m", True, False)
		WriteZWL_U_D("  σ= M/W= " & Format(Sig_Mpq_012, "###0.00") & "×10#6#/(" & Format(A_0012, "###0.00") & "×1000) = " & Format(Sig_V_014, "###0.00") & " N/mm2", True, False)
		' Main joist stress is checked against the joist bending strength input A_0041, not the
		' panel strength.
		If Sig_V_014 <= A_0041 Then
			WriteW("    σ<[f]=" & Format(A_0041, "###0.00") & " N/mm#2#,满足设计要求!", True, True, False)
		Else
			WriteW("    σ>[f]=" & Format(A_0041, "###0.00") & " N/mm#2#,不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)
		WriteZWL("2.主龙骨挠度", True, False)
		WriteZWL_U_D("  主龙骨最大挠度应满足：v =  5q&g&L#4#/384EI&x& ≤[v]", True, False)
		WriteZWL_U_D("  q&g& =(" & Format(A_0032, "###0.00") & "+" & Format(A_0033 + A_0034, "###0.00") & "×" & Format(A_002 / 1000, "###0.00") & "+" & Format(A_0035, "###0.00") & ")×" & Format(A_0024, "###0.00") & "=" & Format(vpq_011, "###0.00") & " kN/m", True, False)
		WriteZWL_U_D("  计算得：v=5×" & Format(vpq_011, "###0.00") & "×" & Format(A_0025 * 1000, "###0.00") & "#4#/(384×" & Format(A_0042, "###0.00") & "×" & Format(A_0011 * 10000, "###0.00") & ")=" & Format(Sig_Mpq_016, "###0.000") & " mm", True, False)
		' The limit is again span/400, with the longitudinal spacing converted to mm. For 1.2 m,
		' it is 3.0 mm.
		If Sig_Mpq_016 <= A_0025 * 1000 / 400 Then
			WriteW("    v < [v]=" & Format(A_0025 * 1000, "###0.00") & "/400,满足设计要求!", True, True, False)
		Else
			WriteW("    v > [v]=" & Format(A_0025 * 1000, "###0.00") & "/400,不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)

		SetHead_2(False)
		WriteZWL("第五节、楼面主龙骨连接强度验算", True, False)
		SetDefault(False)
		WriteZWL("1.楼面主龙骨之间通过龙骨连接件相连接", True, False)
		WriteZWL_U_D("  主龙骨连接件承受来自主龙骨传递来的外力，作用在连接件上为剪应力。", True, False)
		WriteZWL_U_D("  主龙骨连接件双面均安装, 因此每个连接件所受剪切力大小为", True, False)
		WriteZWL_U_D("  P=" & Format(ZergeJ_01, "###0.00") & "×" & Format(A_0024, "###0.00") & "×" & Format(A_0025, "###0.00") & "/2 = " & Format(Alfa1_N_029, "###0.00") & "kN", True, False)
		WriteZWL_U_D("  主龙骨连接件截面面积 A = " & Format(R1_030, "###0.00") & "mm2", True, False)
		WriteZWL_U_D("  fv = P/A= " & Format(Alfa1_N_029, "###0.00") & "×10#3#/" & Format(R1_030, "###0.00") & "=" & Format(Sig_N_031, "###0.00") & "N/mm2", True, False)
		' The connector, pin and bearing checks use fixed limits written into the code (125, 205,
		' 310 N/mm²), not the strength inputs read at the top.
		If Sig_N_031 <= 125 Then
			WriteW("    fv<[f]=125N/mm2,满足设计要求!", True, True, False)
		Else
			WriteW("    fv>[f]=125N/mm2,不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)

		WriteZWL("2.楼面主龙骨销钉抗剪强度验算", True, False)
		WriteZWL_U_D("  模板销钉最大受力范围为" & Format(A_003, "###0.00") & "m×" & Format(A_004, "###0.00") & "m；", True, False)
		WriteZWL_U_D("  销钉直径" & Format(A_0019, "###0.00") & "mm，材质Q235，抗剪截面积A=" & Format(dt_026, "###0.00") & "mm2，抗剪强度[fv]=125N/mm2", True, False)
		WriteZWL_U_D("  fv=" & Format(ZergeJ_01, "###0.00") & "×" & Format(A_003 / 1000, "###0.00") & "×" & Format(A_004 / 1000, "###0.00") & "×1000/" & Format(dt_026, "###0.00") & " = " & Format(Vu_09, "###0.00") & "N/mm2", True, False)
		If Vu_09 <= 125 Then
			WriteW("    fv<[f]=125N/mm2,销钉抗剪满足设计要求!", True, True, False)
		Else
			WriteW("    fv>[f]=125N/mm2,销钉抗剪不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)

		SetHead_2(False)
		WriteZWL("第六节、楼板铝合金支撑体系强度验算", True, False)
		SetDefault(False)
		WriteZWL("1.支撑立杆验算", True, False)
		' Tributary area of one post is printed in mm, converting the m spacings with ×1000.
		WriteZWL_U_D("  取楼板模板规格为宽" & Format(A_004, "###0.00") & "mm，长度为" & Format(A_003, "###0.00") & "mm验算，其受荷面积可取" & Format(A_0024 * 1000, "###0") & "mm×" & Format(A_0025 * 1000, "###0") & "mm；", True, False)
		WriteZWL_U_D("  则支撑柱顶的最大压力:", True, False)
		WriteZWL_U_D("  N = γ&0&(1.3N&GK&+1.5N&QK&)", True, False)
		WriteZW_U_D("  =" & Format(A_0036, "###0.00") & "×[1.3×(" & Format(A_0033 + A_0034, "###0.00") & "×" & Format(A_002 / 1000, "###0.00") & "+" & Format(A_0032, "###0.00"), False, False)
		WriteZWL_U_D(")+1.5×" & Format(A_0035, "###0.00") & "]×" & Format(A_0024, "###0.00") & "×" & Format(A_0025, "###0.00") & "", True, False)
		WriteZWL_U_D("  =" & Format(Vpq_N_013, "###0.00") & "kN；", True, False)
		WriteZWL_U_D("  支撑柱因偏心产生的弯矩:", True, False)
		WriteZWL_U_D("  M = " & Format(Vpq_N_013, "###0.00") & "×" & Format(A_0027, "###0.00") & "/2/1000 = " & Format(Frc_028, "###0.00") & "kN.m", True, False)
		WriteZWL_U_D("  支撑立杆承载力和稳定性验算:", True, False)
		WriteZWL_U_D("  μ = sqrt((1+n)/2) =" & Format(Mu_N_029, "###0.000") & "，其中n=I2/I1=" & Format(A_022, "###0.00") & "/" & Format(I_020, "###0.00") & " = " & Format(br_N_025, "###0.000") & "", True, False)
		WriteZWL_U_D("  立杆长细比 λx=μh/i=" & Format(Mu_N_029, "###0.000") & "×" & Format(A_0026 * 1000, "###0") & "/" & Format(ht_023, "###0.00") & " = " & Format(C_027, "###0.0") & "", True, False)
		WriteZWL_U_D("  查表可得稳定性系数φx = " & Format(Br_N_028, "###0.000"), True, False)
		WriteZWL_U_D("  N&EX& = π#2#EA/λx#2# = 3.14#2#×2.06×10#5#×" & Format(R_024, "###0.0") & " / " & Format(C_027, "###0.000") & "#2#/1000=" & Format(Fc_028, "###0.000") & "kN；", True, False)
		WriteZWL_U_D("  σ =  N/φA + βM/W(1-0.8N/N&EX&)", True, False)
		WriteZWL_U_D("  = " & Format(Vpq_N_013, "###0.000") & "×1000/" & Format(Br_N_028, "###0.000") & "/" & Format(R_024, "###0") & " + 1.0×" & Format(Frc_028, "###0.000") & "×10#6#/" & Format(A2_021, "###0") & "/(1-0.8×" & Format(Vpq_N_013, "###0.000") & "/" & Format(Fc_028, "###0.000") & ") ", True, False)
		WriteZWL_U_D("  = " & Format(Sig_Mpq_032, "###0.000") & "N/mm2", True, False)
		' Post stability is compared with a fixed 205 N/mm².
		If Sig_Mpq_032 <= 205 Then
			WriteW("    σ<[f]=205N/mm#2#,支撑立杆强度满足设计要求!", True, True, False)
		Else
			WriteW("    σ>[f]=205N/mm#2#,支撑立杆强度不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)

		WriteZWL("2.插销抗剪承载力验算", True, False)
		WriteZWL_U_D("  插销的直径为φ" & Format(A_0031, "###0.000") & "mm，则其截面面积为 A = " & Format(Sig_Mpq_034, "###0.000") & "mm2", True, False)
		WriteZWL_U_D("  fv =  N/2A =" & Format(Vpq_N_013, "###0.000") & "×1000/(2×" & Format(Sig_Mpq_034, "###0.000") & ")=" & Format(Sig_V_010, "###0.000") & "N/mm2", True, False)
		If Sig_V_010 <= 125 Then
			WriteW("    fv<[f]=125N/mm2,插销抗剪满足设计要求!", True, True, False)
		Else
			WriteW("    fv>[f]=125N/mm2,插销抗剪不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)
		WriteZWL("3.插销处钢管薄壁端面承压承载力验算", True, False)
		WriteZWL_U_D("  fc =  N/Ac =" & Format(Vpq_N_013, "###0.000") & "×1000/" & Format(Sig_Mpq_036, "###0.000") & " = " & Format(Fz_011, "###0.000") & "N/mm2", True, False)
		WriteZWL_U_D("  其中 Ac = 2dt = 2×" & Format(A_0031, "###0.000") & "×" & Format(A_0030, "###0.000") & "=" & Format(Sig_Mpq_036, "###0.000") & "mm2", True, False)
		' End bearing of the tube wall is compared with a fixed 310 N/mm².
		If Fz_011 <= 310 Then
			WriteW("    fc<[f]=310N/mm2,端面承压承载力验算满足设计要求!", True, True, False)
		Else
			WriteW("    fc>[f]=310N/mm2,端面承压承载力验算不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)
		RetMyRecht = Nothing

	End Sub


	''写梁模板计算书
	Private Sub WriteBeamJSS_LMB(ByVal nFileNum As Integer, ByVal strPath As String)
		Dim strTitle As String = ""
		Dim a_001 As Single '''A_C =梁截面宽度
		Dim a_002 As Single '''A_d =梁截面高度
		Dim a_003 As Single '''A_z =梁两侧楼板计算宽度
		Dim A_016 As Single '''B_h =梁两侧楼板厚度
		Dim a_004 As Single '''A_dz =模板单元长度
		Dim a_005 As Single '''B_q =模板单元宽度
		Dim A_011 As Integer '''铝模板截面参数自定义
		Dim A_015 As Single '''铝模板截面惯性矩
		Dim A_018 As Single '''铝模板截面抵抗矩
		Dim A_0019 As Single '''梁底支撑头销钉直径
		Dim A_0025 As Single '''支撑立杆梁跨度方向间距
		Dim A_0026 As Single '''最大步距
		Dim A_0027 As Single '''立柱上插管直径
		Dim A_0028 As Single '''立柱上插管壁厚
		Dim A_0029 As Single '''立柱下套管直径
		Dim A_0030 As Single '''立柱下套管壁厚
		Dim A_0031 As Single '''立柱插销直径
		Dim A_0032 As Single '''铝合金模板自重
		Dim A_0033 As Single '''混凝土自重
		Dim A_0034 As Single '''钢筋自重
		Dim A_0035 As Single '''施工荷载
		Dim A_0036 As Single '''结构重要性系数
		Dim A_0037 As Single '''模板剪切强度
		Dim A_0038 As Single '''模板抗弯强度
		Dim A_0039 As Single '''模板弹性模量
		Dim Fz_008 As Single
		Dim Q_004 As Single
		Dim Mpq_N_006 As Single
		Dim vpq_002 As Single
		Dim Fz_009 As Single
		Dim Rc_008 As Single
		Dim QPQ_025 As Single
		Dim QPQ_006 As Single
		Dim QPQ_024 As Single
		Dim Vpq_N_017 As Single
		Dim RetMyRecht As MyRechTxt2
		Dim Ft_034 As Single
		Dim Sig_N_038 As Single
		Dim Fz_035 As Single
		Dim A2_042 As Single
		Dim C_040 As Single
		Dim Pru_N_045 As Single
		Dim Br_N_041 As Single
		Dim Sig_Mpq_047 As Single
		Dim Rc_042 As Single
		Dim Rc_043 As Single
		Dim Rc_044 As Single
		Dim A_t_N_046 As Single
		Dim S_049 As Single
		Dim b_048 As Single
		Dim Sig_Rc_050 As Single
		Dim RN1_031 As Single
		Dim Frc_036 As Single
		Dim Frc_037 As Single
		Dim Frc_038 As Single
		Dim I_032 As Single
		Dim Alfa1_N_029 As Single
		Dim Mu_N_030 As Single
		Dim I_020 As Single
		Dim A_022 As Single
		Dim ht_023 As Single
		Dim R_024 As Single
		Dim D_Out As Single, D_In As Single

		' As in the slab report, a missing or non-numeric entry reads as 0 through Val.
		a_001 = CSng(Val(getdata(FindValue("梁截面宽度", ""))))
		a_002 = CSng(Val(getdata(FindValue("梁截面高度", ""))))
		a_003 = CSng(Val(getdata(FindValue("梁两侧楼板计算宽度", ""))))
		A_016 = CSng(Val(getdata(FindValue("梁两侧楼板厚度", ""))))

		a_004 = CSng(Val(getdata(FindValue("模板单元长度", ""))))
		a_005 = CSng(Val(getdata(FindValue("模板单元宽度", ""))))
		A_011 = CInt(Val(getdata(FindValue("铝模板截面参数自定义", ""))))
		A_015 = CSng(Val(getdata(FindValue("铝模板截面参数惯性矩", ""))))
		A_018 = CSng(Val(getdata(FindValue("铝模板截面参数抵抗矩", ""))))

		A_0019 = CSng(Val(getdata(FindValue("梁底支撑头销钉直径", ""))))

		A_0025 = CSng(Val(getdata(FindValue("支撑立杆梁跨度方向间距", ""))))
		A_0026 = CSng(Val(getdata(FindValue("最大步距", ""))))
		A_0027 = CSng(Val(getdata(FindValue("立柱上插管直径", ""))))
		A_0028 = CSng(Val(getdata(FindValue("立柱上插管壁厚", ""))))
		A_0029 = CSng(Val(getdata(FindValue("立柱下套管直径", ""))))
		A_0030 = CSng(Val(getdata(FindValue("立柱下套管壁厚", ""))))
		A_0031 = CSng(Val(getdata(FindValue("立柱插销直径", ""))))

		A_0032 = CSng(Val(getdata(FindValue("铝合金模板自重", ""))))
		A_0033 = CSng(Val(getdata(FindValue("混凝土自重", ""))))
		A_0034 = CSng(Val(getdata(FindValue("钢筋自重", ""))))
		A_0035 = CSng(Val(getdata(FindValue("施工荷载", ""))))
		A_0036 = CSng(Val(getdata(FindValue("结构重要性系数", ""))))
		A_0037 = CSng(Val(getdata(FindValue("模板剪切强度", ""))))
		A_0038 = CSng(Val(getdata(FindValue("模板抗弯强度", ""))))
		A_0039 = CSng(Val(getdata(FindValue("模板弹性模量", ""))))


		'铝合金梁底模板强度验算
		RN1_031 = CSng((1.3 * (A_0033 + A_0034) * (a_002 / 1000) + 1.5 * A_0035) * (a_001 / 1000)) 'A_0033 混凝土自重 A_0034钢筋自重 A_0032铝模板自重
		' Form self-weight over the bottom plus both sides, so the perimeter is width + 2·height.
		' For 250 × 600, 1.3·0.3·1.45 = 0.566 kN/m.
		Q_004 = CSng(1.3 * A_0032 * (a_001 + a_002 * 2) / 1000)
		QPQ_025 = RN1_031 + Q_004
		' Side slabs on both sides, each a_003 wide. Slab weight per m³ is A_0033 + A_0034, as in
		' the printed formula.
		Mpq_N_006 = CSng((1.3 * (A_0032 + (A_0033 + A_0034) * (A_016 / 1000)) + 1.5 * A_0035) * (a_003 / 1000) * 2)
		' The combined load is halved, since each half of the bottom form is checked on its own.
		QPQ_006 = (QPQ_025 + Mpq_N_006) / 2
		Fz_008 = CSng(QPQ_006 * (A_0025 ^ 2) / 8)
		' γ0 is applied here, and W is halved to match the halved load. W in cm³ ×1000 gives mm³.
		Sig_N_038 = A_0036 * Fz_008 * 1000 * 1000 / (A_018 * 1000 / 2) '梁底模板最大弯曲应力

		' Unfactored counterpart of N1 + N2 for deflection. It again uses A_0033 + A_0034 for the
		' side slabs and leaves out the construction load.
		QPQ_024 = CSng((A_0033 + A_0034) * (a_002 / 1000) * (a_001 / 1000) + (A_0032 + (A_0033 + A_0034) * (A_016 / 1000)) * (a_003 / 1000) * 2)
		Vpq_N_017 = A_0032 * (a_001 + a_002 * 2) / 1000
		vpq_002 = QPQ_024 + Vpq_N_017 '恒荷载
		Fz_009 = vpq_002 / 2
		Rc_008 = CSng(5 * Fz_009 * ((A_0025 * 1000) ^ 4) / (384 * A_0039 * A_015 * 10000 / 2))
		' End reaction of one bottom-form half: 2·P·L/2, which equals P·L in kN. The printed text
		' splits it over four pins per side, hence the /4.
		Alfa1_N_029 = CSng(2 * QPQ_006 * A_0025 / 2)
		Frc_037 = Alfa1_N_029 / 4 '单个销钉受到的剪力值
		Ft_034 = 3.1415925F * A_0019 * A_0019 / 4

		' A zero or negative pin area is replaced by a tiny area, which makes the shear check fail
		' instead of dividing by zero.
		If Ft_034 <= 0 Then
			Ft_034 = 0.0001
		End If
		Sig_Mpq_047 = A_0036 * Frc_037 * 1000 / Ft_034 '梁底支撑头销钉剪应力
		' Post force parts for one span A_0025: N1 is the beam concrete and construction load, N2
		' is both side slabs, and N3 (Rc_043) is the form weight, taken as printed. The post force
		' is half their sum.
		S_049 = CSng((1.3 * (A_0033 + A_0034) * (a_001 / 1000) * (a_002 / 1000) + 1.5 * A_0035 * (a_001 / 1000)) * A_0025)
		b_048 = CSng((1.3 * (A_0032 + (A_0033 + A_0034) * (A_016 / 1000)) + 1.5 * A_0035) * (a_003 / 1000) * A_0025 * 2)
		Rc_043 = CSng(1.3 * A_0032 * (a_001 + a_002 * 2) / 1000)
		Pru_N_045 = (S_049 + b_048 + Rc_043) / 2 '立杆顶部最大压力
		' Eccentric moment uses half the upper tube diameter as the offset, converted from mm to
		' m, as in the slab report.
		Fz_035 = Pru_N_045 * A_0027 / 2 / 1000 '立杆偏心弯矩
		D_Out = A_0027
		D_In = A_0027 - 2 * A_0028
		' The tube properties repeat the slab calculation. D_Out and D_In switch from the upper
		' tube to the lower tube, and i, A and W belong to the lower tube.
		I_020 = CSng(3.14159 * (D_Out * D_Out * D_Out * D_Out - D_In * D_In * D_In * D_In) / 64)
		D_Out = A_0029
		D_In = A_0029 - 2 * A_0030
		A_022 = CSng(3.14159 * (D_Out * D_Out * D_Out * D_Out - D_In * D_In * D_In * D_In) / 64)
		ht_023 = CSng(((D_Out * D_Out + D_In * D_In) ^ 0.5) / 4)
		R_024 = CSng(3.14159 * (D_Out * D_Out - D_In * D_In) / 4)
		A2_042 = CSng(3.14159 * (D_Out * D_Out * D_Out * D_Out - D_In * D_In * D_In * D_In) / D_Out / 32)
		I_032 = A_022 / I_020
		Mu_N_030 = CSng(((1 + I_032) / 2) ^ 0.5)
		C_040 = Mu_N_030 * A_0026 * 1000 / ht_023
		' The stability coefficient comes from yTable. A non-positive value is replaced by a tiny
		' one, so the axial term grows large and the check fails.
		Br_N_041 = CSng(yTable.Getφ3(C_040, -1))
		If Br_N_041 <= 0 Then
			Br_N_041 = 0.0001
		End If
		Frc_038 = CSng(2033138.4372612007 * R_024 / (C_040 ^ 2) / 1000)
		' Same combined stress as in the slab report, with β fixed at 1.0, except that γ0
		' multiplies both the axial and the bending term here.
		Sig_Rc_050 = CSng(A_0036 * Pru_N_045 * 1000 / (Br_N_041 * R_024) + A_0036 * Fz_035 * 1000 * 1000 / A2_042 / (1 - 0.8 * Pru_N_045 / Frc_038))


		Frc_036 = CSng(3.14159 * A_0031 ^ 2 / 4)
		Rc_042 = 2 * A_0031 * A_0030
		' Pin shear on two planes and tube-wall bearing over 2·d·t, both scaled by γ0.
		A_t_N_046 = A_0036 * Pru_N_045 * 1000 / (2 * Frc_036) '销钉抗剪
		Rc_044 = A_0036 * Pru_N_045 * 1000 / Rc_042 '端面抗压

		' Writing starts here and uses the same # superscript and & subscript markers as the slab
		' report.
		RetMyRecht = frmTestMyControl.MyRechTxt1

		WriteT1("梁底铝模板支撑计算书", False)

		SetHead_2(False)
		WriteZWL("第一节、计算编制依据", True, False)
		SetDefault(False)
		WriteZWL("1.《组合铝合金模板工程技术规程》(JGJ386-2016)", True, False)
		WriteZWL("2.《建筑施工模板安全技术规范》(JGJ162-2008)", True, False)
		WriteZWL("3.《铝合金结构设计规范》(GB50429-2007)", True, False)
		WriteZWL("4.《建筑结构可靠性设计统一标准》(GB50068-2018)", True, False)
		WriteZWL("5.《建筑施工脚手架安全技术统一标准》(GB51210-2016)", True, False)
		WriteZWL("6.《建筑结构荷载规范》(GB 50009-2012)", True, False)
		WriteZWL("7.《混凝土结构设计规范》(GB50010-2010)", True, False)
		WriteZWL("8.《混凝土结构工程施工规范》(GB50666-2011)", True, False)
		WriteZWL("9.《钢结构设计标准》(GB50017-2017)", True, False)
		WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)

		SetHead_2(False)
		WriteZWL("第二节、计算参数信息", True, False)
		SetDefault(False)
		WriteZWL("1.梁模板搭设参数", True, False)
		WriteZWL_U_D("  梁截面宽度：" & Format(a_001, "###0.0") & "mm，梁截面高度：" & Format(a_002, "###0.0") & "mm", True, False)
		WriteZWL_U_D("  梁两侧楼板厚度：" & Format(A_016, "###0.0") & "mm，梁两侧楼板计算宽度：" & Format(a_003, "###0.0") & "mm", True, False)
		WriteZWL_U_D("  铝合金模板长度" & Format(a_004, "###0.0") & "mm, 宽度" & Format(a_005, "###0.0") & "mm", True, False)
		WriteZWL_U_D("  支模体系最大步距" & Format(A_0026 * 1000, "###0") & "mm,梁底跨度方向立杆间距为" & Format(A_0025 * 1000, "###0") & "mm", True, False)
		WriteZWL("2.产品参数", True, False)
		WriteZWL_U_D("  支撑参数：插管选用" & Format(A_0027, "###0.0") & "×" & Format(A_0028, "###0.00") & "mm，套管选用" & Format(A_0029, "###0.0") & "×" & Format(A_0030, "###0.00") & "mm", True, False)
		WriteZWL_U_D("  铝模板截面惯性矩I=" & Format(A_015, "###0.00") & " cm#4#，截面抵抗矩W=" & Format(A_018, "###0.00") & " cm#3#", True, False)
		WriteZWL("3.荷载参数", True, False)
		WriteZWL_U_D("  新浇混凝土自重标准值 " & Format(A_0033, "###0.0") & " kN/m#3#", True, False)
		WriteZWL_U_D("  钢筋自重标准值 " & Format(A_0034, "###0.0") & " kN/m#3#", True, False)
		WriteZWL_U_D("  铝合金模板自重标准值 " & Format(A_0032, "###0.0") & " kN/m#2#", True, False)
		WriteZWL_U_D("  施工荷载标准值 " & Format(A_0035, "###0.0") & " kN/m#2#", True, False)
		WriteZWL_U_D("  结构重要性系数 " & Format(A_0036, "###0.0"), True, False)
		WriteZWL_U_D("  模板剪切强度 " & Format(A_0037, "###0.0") & " N/mm#2#", True, False)
		WriteZWL_U_D("  模板抗弯强度 " & Format(A_0038, "###0.0") & " N/mm#2#", True, False)
		WriteZWL_U_D("  模板弹性模量 " & Format(A_0039, "###0.0") & " N/mm#2#", True, False)

		SetHead_2(False)
		WriteZWL("第三节、铝合金梁底模板强度和刚度验算", True, False)
		SetDefault(False)
		WriteZWL("1.梁底铝合金模板强度", True, False)
		WriteZWL_U_D("  模板及支架的强度验算时按简支受力计算，混凝土自重和施工荷载：", True, False)
		' The P1 formula is printed across this call and the next one.
		WriteZW_U_D("    P1=[1.3×(" & Format(A_0033 + A_0034, "###0.00") & "×" & Format(a_002, "###0.0") & "/1000) + 1.5×" & Format(A_0035, "###0.00"), False, False)
		WriteZWL_U_D("] × (" & Format(a_001, "###0.0") & "/1000) = " & Format(RN1_031, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  梁模板自重：", True, False)
		WriteZWL_U_D("    P2=1.3×(" & Format(a_001 / 1000, "###0.00") & "+" & Format(a_002 / 1000, "###0.00") & "×2)×" & Format(A_0032, "###0.00") & " = " & Format(Q_004, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  则 N1 = P1+P2=" & Format(QPQ_025, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  梁侧楼板范围传递的荷载:", True, False)
		WriteZW_U_D("  N2=[1.3×(" & Format(A_0032, "###0.00") & "+" & Format(A_0033 + A_0034, "###0.00") & "×" & Format(A_016 / 1000, "###0.000") & ")", False, False)
		WriteZWL_U_D(" + 1.5×" & Format(A_0035, "###0.00") & "]×" & Format(a_003 / 1000, "###0.00") & "×2 = " & Format(Mpq_N_006, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  梁底模板翼缘所受荷载 P=(N1+N2)/2 = (" & Format(QPQ_025, "###0.00") & "+" & Format(Mpq_N_006, "###0.00") & ")/2 = " & Format(QPQ_006, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  梁底铝合金模板翼缘最大弯矩在跨中，其弯矩为：", True, False)
		WriteZWL_U_D("  M = ql#2#/8 =" & Format(QPQ_006, "###0.00") & "×" & Format(A_0025, "###0.00") & "#2#/8 = " & Format(Fz_008, "###0.00") & "kN•m", True, False)
		WriteZWL_U_D("  最大弯曲应力:", True, False)
		WriteZWL_U_D("  σ= γ&0&M/W= " & Format(A_0036, "###0.0") & "×" & Format(Fz_008, "###0.00") & "×10#6#/(" & Format(A_018, "###0.00") & "×1000/2) = " & Format(Sig_N_038, "###0.00") & "N/mm2", True, False)
		If Sig_N_038 <= A_0038 Then
			WriteW("    σ<[f]=" & Format(A_0038, "###0.00") & " N/mm#2#,梁底模板抗弯满足设计要求!", True, True, False)
		Else
			WriteW("    σ>[f]=" & Format(A_0038, "###0.00") & " N/mm#2#,梁底模板抗弯不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)
		WriteZWL("2.梁底铝合金模板挠度", True, False)
		WriteZWL_U_D("  铝合金模板挠度应满足：v =  5q&g&L#4#/384EI&x& ≤[v]", True, False)
		WriteZWL_U_D("  Q1 =" & Format(A_0033 + A_0034, "###0.00") & "×" & Format(a_002 / 1000, "###0.00") & "×" & Format(a_001 / 1000, "###0.00") & "+(" & Format(A_0032, "###0.00") & "+" & Format(A_0033 + A_0034, "###0.00") & "×" & Format(A_016 / 1000, "###0.00") & ")×" & Format(a_003 / 1000, "###0.00") & "×2 = " & Format(QPQ_024, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  梁模板自重Q2= (" & Format(a_001 / 1000, "###0.00") & "+" & Format(a_002 / 1000, "###0.00") & "×2)×" & Format(A_0032, "###0.00") & " = " & Format(Vpq_N_017, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  q = Q1+Q2= " & Format(vpq_002, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  q&g& = q/2= " & Format(vpq_002, "###0.00") & "/2 = " & Format(Fz_009, "###0.00") & "kN/m", True, False)
		WriteZWL_U_D("  跨间最大挠度计算：v=5×" & Format(Fz_009, "###0.00") & "×" & Format(A_0025 * 1000, "###0.00") & "#4#/(384×" & Format(A_0039, "###0.00") & "×" & Format(A_015, "###0.00") & "×10000/2)=" & Format(Rc_008, "###0.000") & "mm", True, False)
		' The limit is the span along the beam in mm divided by 400. For 1.2 m, it is 3.000 mm.
		If Rc_008 <= A_0025 * 1000 / 400 Then
			WriteW("    v < [v]=" & Format(A_0025 * 1000, "###0.00") & "/400=" & Format(A_0025 * 1000 / 400, "###0.000") & "mm,满足设计要求!", True, True, False)
		Else
			WriteW("    v > [v]=" & Format(A_0025 * 1000, "###0.00") & "/400=" & Format(A_0025 * 1000 / 400, "###0.000") & "mm,不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)

		SetHead_2(False)
		WriteZWL("第四节、梁底支撑头销钉抗剪强度验算", True, False)
		SetDefault(False)
		WriteZWL_U_D("  梁底模板一端承受的最大荷载大小为：", True, False)
		WriteZWL_U_D("  P= 2×" & Format(QPQ_006, "###0.00") & "×" & Format(A_0025, "###0.00") & "/2 = " & Format(Alfa1_N_029, "###0.00") & "kN", True, False)
		WriteZWL_U_D("  单侧应销满4颗销钉，则单个销钉的剪力大小为" & Format(Frc_037, "###0.00") & "kN", True, False)
		WriteZWL_U_D("  销钉直径为φ" & Format(A_0019, "###0.00") & "mm，截面面积为A=" & Format(Ft_034, "###0.00") & "mm2", True, False)
		WriteZWL_U_D("  fv= " & Format(A_0036, "###0.0") & "×" & Format(Frc_037, "###0.00") & "×1000/" & Format(Ft_034, "###0.00") & " = " & Format(Sig_Mpq_047, "###0.00") & "N/mm2", True, False)
		If Sig_Mpq_047 <= 125 Then
			WriteW("    fv<[fv]=125N/mm2,销钉抗剪满足设计要求!", True, True, False)
		Else
			WriteW("    fv>[fv]=125N/mm2,销钉抗剪不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)

		SetHead_2(False)
		WriteZWL("第五节、梁底铝合金支撑体系强度验算", True, False)
		SetDefault(False)

		' When yFuncTestAccount returns True, the report stops after this heading. The post, pin
		' and bearing checks are then neither written nor able to clear gblnOpt.
		If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
			Exit Sub
		End If

		WriteZWL("1.支撑立杆验算", True, False)
		WriteZWL_U_D("  梁截面" & Format(a_001, "###0.00") & "×" & Format(a_002, "###0.00") & "mm，纵向(跨度方向)间距为" & Format(A_0025, "###0.00") & "m；", True, False)
		WriteZWL_U_D("  则支撑柱顶的最大压力：", True, False)
		WriteZWL_U_D("    N1 = 1.3N&GK&+1.5N&QK&", True, False)
		WriteZWL_U_D("      =[1.3×" & Format(A_0033 + A_0034, "###0.00") & "×" & Format(a_001 / 1000, "###0.00") & "×" & Format(a_002 / 1000, "###0.00") & "+1.5×" & Format(A_0035, "###0.00") & "×" & Format(a_001 / 1000, "###0.00") & "]×" & Format(A_0025, "###0.00"), True, False)
		WriteZWL_U_D("      =" & Format(S_049, "###0.000") & "kN；", True, False)
		WriteZWL_U_D("  梁侧传递荷载：", True, False)
		WriteZWL_U_D("    N2=[1.3×(" & Format(A_0032, "###0.00") & "+" & Format(A_0033 + A_0034, "###0.00") & "×" & Format(A_016 / 1000, "###0.00") & ")+1.5×" & Format(A_0035, "###0.00") & "]×" & Format(a_003 / 1000, "###0.00") & "]×" & Format(A_0025, "###0.00") & "]×2", True, False)
		WriteZWL_U_D("      =" & Format(b_048, "###0.000") & "kN；", True, False)
		WriteZWL_U_D("  模板自重荷载 N3=1.3×[" & Format(a_001 / 1000, "###0.00") & "+" & Format(a_002 / 1000, "###0.00") & "×2] ×" & Format(A_0032, "###0.00") & " = " & Format(Rc_043, "###0.000") & "kN；", True, False)

		WriteZWL_U_D("    N=(N1+N2+N3)/2=(" & Format(S_049, "###0.000") & "+" & Format(b_048, "###0.000") & "+" & Format(Rc_043, "###0.000") & ")/2 = " & Format(Pru_N_045, "###0.000") & "kN；", True, False)

		WriteZWL_U_D("  支撑柱因偏心产生的弯矩:", True, False)
		WriteZWL_U_D("    M = " & Format(Pru_N_045, "###0.00") & "×" & Format(A_0027, "###0.00") & "/2/1000 = " & Format(Fz_035, "###0.000") & "kN.m", True, False)
		WriteZWL_U_D("  支撑立杆承载力和稳定性验算:", True, False)
		WriteZWL_U_D("    μ = ((1+n)/2)#0.5# =" & Format(Mu_N_030, "###0.000") & "，其中n=I2/I1=" & Format(A_022, "###0.00") & "/" & Format(I_020, "###0.00") & " = " & Format(I_032, "###0.000") & "", True, False)
		WriteZWL_U_D("  立杆长细比 λx=μh/i=" & Format(Mu_N_030, "###0.000") & "×" & Format(A_0026 * 1000, "###0") & "/" & Format(ht_023, "###0.00") & " = " & Format(C_040, "###0.0") & "", True, False)
		WriteZWL_U_D("  查表可得稳定性系数φx = " & Format(Br_N_041, "###0.000"), True, False)
		WriteZWL_U_D("    N&EX& = π#2#EA/λx#2# = 3.14#2#×2.06×10#5#×" & Format(R_024, "###0.0") & " / " & Format(C_040, "###0.000") & "#2#/1000=" & Format(Frc_038, "###0.000") & "kN；", True, False)
		WriteZWL_U_D("    σ =  γ&0&N/φA + βγ&0&M/W(1-0.8N/N&EX&)", True, False)
		WriteZWL_U_D("    =" & Format(A_0036, "###0.0") & "×" & Format(Pru_N_045, "###0.000") & "×1000/" & Format(Br_N_041, "###0.000") & "/" & Format(R_024, "###0") & "+1.0×" & Format(A_0036, "###0.0") & "×" & Format(Fz_035, "###0.000") & "×10#6#/" & Format(A2_042, "###0") & "/(1-0.8×" & Format(Pru_N_045, "###0.000") & "/" & Format(Frc_038, "###0.000") & ") ", True, False)
		WriteZWL_U_D("      = " & Format(Sig_Rc_050, "###0.000") & "N/mm2", True, False)
		' The post stress is compared with the fixed 205 N/mm². The pin shear and bearing checks
		' below use fixed 125 and 310 N/mm² limits.
		If Sig_Rc_050 <= 205 Then
			WriteW("    σ<[f]=205N/mm#2#,支撑立杆强度满足设计要求!", True, True, False)
		Else
			WriteW("    σ>[f]=205N/mm#2#,支撑立杆强度不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)
		WriteZWL("2.插销抗剪承载力验算", True, False)
		WriteZWL_U_D("  插销的直径为φ" & Format(A_0031, "###0.000") & "mm，则其截面面积为 A = " & Format(Frc_036, "###0.000") & "mm2", True, False)
		WriteZWL_U_D("  fv =  γ&0&N/2A =" & Format(A_0036, "###0.0") & "×" & Format(Pru_N_045, "###0.000") & "×1000/(2×" & Format(Frc_036, "###0.000") & ")=" & Format(A_t_N_046, "###0.000") & "N/mm2", True, False)
		If A_t_N_046 <= 125 Then
			WriteW("    fv<[f]=125N/mm2,插销抗剪满足设计要求!", True, True, False)
		Else
			WriteW("    fv>[f]=125N/mm2,插销抗剪不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)
		WriteZWL("3.插销处钢管薄壁端面承压承载力验算", True, False)
		WriteZWL_U_D("  fc =  γ&0&N/Ac =" & Format(A_0036, "###0.0") & "×" & Format(Pru_N_045, "###0.000") & "×1000/" & Format(Rc_042, "###0.000") & " = " & Format(Rc_044, "###0.000") & "N/mm2", True, False)
		WriteZWL_U_D("  其中 Ac = 2dt = 2×" & Format(A_0031, "###0.000") & "×" & Format(A_0030, "###0.000") & "=" & Format(Rc_042, "###0.000") & "mm2", True, False)
		If Rc_044 <= 310 Then
			WriteW("    fc<[f]=310N/mm2,端面承压承载力验算满足设计要求!", True, True, False)
		Else
			WriteW("    fc>[f]=310N/mm2,端面承压承载力验算不满足设计要求!", False, True, True)
			gblnOpt = False
		End If
		WriteZWL_U_D("", True, False)
		SetDefault(False)

		RetMyRecht = Nothing
	End Sub

	''写墙体铝模板支撑计算书
	Private Sub WriteWallJSS_LMB(ByVal nFileNum As Integer, ByVal strPath As String)
		Dim strTitle As String = ""
		Dim RetMyRecht As MyRechTxt2
		Dim I As Integer

		RetMyRecht = frmTestMyControl.MyRechTxt1
		WriteT1("铝合金计算书", False)

		SetHead_2(False)
		WriteZWL("第一节、计算编制依据", True, False)
		SetDefault(False)
		WriteZWL("1.《组合铝合金模板工程技术规程》(JGJ386-2016)", True, False)
		WriteZWL("2.《建筑施工模板安全技术规范》(JGJ162-2008)", True, False)
		WriteZWL("3.《铝合金结构设计规范》(GB50429-2007)", True, False)
		WriteZWL("4.《建筑结构可靠性设计统一标准》(GB50068-2018)", True, False)
		WriteZWL("5.《建筑施工脚手架安全技术统一标准》(GB51210-2016)", True, False)
		WriteZWL("6.《建筑结构荷载规范》(GB 50009-2012)", True, False)
		WriteZWL("7.《混凝土结构设计规范》(GB50010-2010)", True, False)
		WriteZWL("8.《混凝土结构工程施工规范》(GB50666-2011)", True, False)
		WriteZWL("9.《钢结构设计标准》(GB50017-2017)", True, False)
		WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)

		SetHead_2(False)
		WriteZWL("第二节、计算参数信息", True, False)
		SetDefault(False)
		WriteZWL("1.模板搭设参数", True, False)
		WriteZWL_U_D("  墙厚度300mm，墙高度4200mm；", True, False)
		WriteZWL_U_D("  铝合金模板长度1100mm, 宽度400mm", True, False)
		WriteZWL("2.产品参数", True, False)
		WriteZWL_U_D("  铝模板截面积A=3276mm2，截面惯性矩I=1273610mm4，截面抵抗矩W=26736mm3", True, False)
		WriteZWL("3.荷载参数", True, False)
		WriteZWL_U_D("  新浇混凝土自重标准值 24.00kN/m3", True, False)
		WriteZWL_U_D("  钢筋自重标准值 1.50kN/m3", True, False)
		WriteZWL_U_D("  铝合金模板自重标准值 0.30kN/m2", True, False)
		WriteZWL_U_D("  施工荷载标准值 2.50kN/m2", True, False)

		SetHead_2(False)
		WriteZWL("第三节、墙处铝合金模板强度和刚度验算", True, False)
		SetDefault(False)
		WriteZWL("1.新浇混凝土侧压力计算", True, False)
		WriteZWL_U_D("  F1 = 0.28γct0βV1/2 = 0.28×24.00×5.00×1.15×2.50^0.5 = 61.10kN/m2", True, False)
		WriteZWL_U_D("  F2 =γcH =24.00×4.20 = 100.80kN/m2", True, False)
		WriteZWL_U_D("  本工程计算取两者较小值 F0 = 61.10kN/m2", True, False)
		WriteZWL_U_D("  F =γsdo4(0)(1.2Fsdo4(0)+1.4Q) =1.00×[1.2×61.10+1.4×4.00] = 78.91kN/m2", True, False)
		WriteZWL("2.墙处铝合金模板强度", True, False)
		WriteZWL_U_D("  墙处铝合金模板简支跨度0.6m(两道背楞之间的竖直距离)", True, False)
		WriteZWL_U_D("  模板均布线荷载：q=F×0.40m=31.57kN/m", True, False)
		WriteZWL_U_D("  铝合金竖向模板两背楞间跨度各点弯矩图如下：", True, False)
		WriteZWL_U_D("  背楞间模板最大弯矩是跨中弯矩，为：", True, False)
		WriteZWL_U_D("  M =  ql2/8 =31.57×0.60^2/8 = 1.42kN.m", True, False)
		WriteZWL_U_D("  最大弯曲应力:", True, False)
		WriteZWL_U_D("  f = M/W= 1.42×10^6/26736.69=53.13N/mm2", True, False)
		WriteZWL_U_D("  f<[f]=200N/mm2,满足设计要求。", True, False)
		WriteZWL_U_D("  墙处最下端铝合金模板悬臂跨度0.25m(第一道背楞下侧)", True, False)
		WriteZWL_U_D("  模板均布线荷载：q=F×0.40m=31.57kN/m", True, False)
		WriteZWL_U_D("  铝合金竖向模板悬臂段各点弯矩如下：", True, False)
		WriteZWL_U_D("  悬臂段最大弯矩为：", True, False)
		WriteZWL_U_D("  M = ql2/2 =31.57×0.25^2/2 = 0.99kN.m", True, False)
		WriteZWL_U_D("  最大弯曲应力:", True, False)
		WriteZWL_U_D("  f = M/W= 0.99×10^6/26736.69=36.89N/mm2", True, False)
		WriteZWL_U_D("  f<[f]=200N/mm2,悬臂段满足设计要求。", True, False)
		WriteZWL("3.墙处铝合金模板挠度", True, False)
		WriteZWL_U_D("  铝合金模板挠度应满足：v =  5qgL4/384EIx ≤[v]", True, False)
		WriteZWL_U_D("  qg =F0*B=61.10×0.40 = 24.44kN/m", True, False)
		WriteZWL_U_D("  竖向铝合金模板两背楞之间跨度各点挠度图如下：", True, False)
		WriteZWL_U_D("  悬臂段各点挠度如下：", True, False)
		WriteZWL_U_D("  最大挠度计算得：v=5×24.44×600.00^4/(384×183000×1273610.38)=0.18mm", True, False)
		WriteZWL_U_D("  v < [v]=600/400 = 1.50mm,满足设计要求。", True, False)

		SetHead_2(False)
		WriteZWL("第四节、墙处铝合金支模板销钉抗剪强度验算", True, False)
		SetDefault(False)
		WriteZWL_U_D("  模板销钉最大受力范围为0.40×0.60m；", True, False)
		WriteZWL_U_D("  销钉直径16mm，材质Q235，抗剪截面积A=201.06mm2，抗剪强度[fv]=125N/mm2", True, False)
		WriteZWL_U_D("  fv=78.91×0.40×0.60/201.06 = 94.20N/mm2", True, False)
		WriteZWL_U_D("  fv<[f]=125N/mm2,销钉抗剪满足设计要求。", True, False)

		SetHead_2(False)
		WriteZWL("第五节、墙处铝合金模板背楞抗弯强度验算", True, False)
		SetDefault(False)
		WriteZWL("1.背楞强度", True, False)
		WriteZWL_U_D("  墙处铝合金模板将混凝土侧压力传递给背楞，背楞通过对拉螺杆连接，可将背楞看做跨度0.80m的简支受力", True, False)
		WriteZWL_U_D("  背楞抗弯截面系数W=23809mm3，惯性矩Ix=952395mm4；", True, False)
		WriteZWL_U_D("  背楞上受到的线荷载为：", True, False)
		WriteZWL_U_D("  q=78.91×0.60 = 47.35KN/m", True, False)
		WriteZWL_U_D("  铝合金竖向模板背楞弯矩图如下：", True, False)
		WriteZWL_U_D("  背楞跨度内最大弯矩是跨中弯矩，为：", True, False)
		WriteZWL_U_D("  M =  ql2/8 =47.35×0.80^2/8 = 3.79kN.m", True, False)
		WriteZWL_U_D("  σ= M/W= 3.79×10^6/23809.90=159.09N/mm2", True, False)
		WriteZWL_U_D("  σ<[f]=200N/mm2,背楞抗弯强度满足设计要求。", True, False)
		WriteZWL("2.背楞挠度", True, False)
		WriteZWL_U_D("  背楞挠度应满足：v =  5qgL4/384EIx ≤[v]", True, False)
		WriteZWL_U_D("  qg =61.10×0.60 = 36.66KN/m", True, False)
		WriteZWL_U_D("  铝合金竖向模板背楞挠度图如下：", True, False)
		WriteZWL_U_D("  计算得最大挠度为：v=5×36.66×800.00^4/(384×183000×952395)=1.122mm", True, False)
		WriteZWL_U_D("  v < [v]=800/250 = 3.20mm,满足设计要求。", True, False)

		SetHead_2(False)
		WriteZWL("第六节、墙处铝合金支模板对拉螺杆抗拉强度验算", True, False)
		SetDefault(False)
		WriteZWL_U_D("  本工程对拉螺杆承载0.80m×0.60m范围内的集中荷载：", True, False)
		WriteZWL_U_D("  P=78.91×0.80×0.60 = 37.88KN", True, False)
		WriteZWL_U_D("  则对拉螺杆抗拉应力有:", True, False)
		WriteZWL_U_D("  f =  P/A =37.88KN/201.06mm2 = 188.39N/mm2", True, False)
		WriteZWL_U_D("  f<[f]=360N/mm2,对拉螺杆强度满足设计要求。", True, False)

		SetHead_2(False)
		WriteZWL("第七节、竖向铝合金模板斜撑体系强度验算", True, False)
		SetDefault(False)
		WriteZWL_U_D("  斜撑杆验算,因斜撑杆设置是整体稳定性的需要，依据GB50666规范，水平荷载取静荷载的2%.", True, False)
		WriteZWL_U_D("  两榀斜撑间距内水平荷载 F = 1.26kN；", True, False)
		WriteZWL_U_D("  考虑斜撑支撑工况情况，按最不利工况考虑，斜撑计算如下：", True, False)

		' The loop writes the same block three times. Only the leading item number comes from I.
		For I = 1 To 3
			WriteZWL(I & ".斜撑轴力 N = F / cosθ = 1.43kN;", True, False)
			WriteZWL_U_D("  斜撑长细比 λx=μL/i = 60.8", True, False)
			WriteZWL_U_D("  查表得稳定性系数 φx = 0.818", True, False)
			WriteZWL_U_D("  NEX = π2EA/λx2 = 3.14^2×2.06×10^5×451.6 / 60.76^2/1000=248.72KN；", True, False)
			WriteZWL_U_D("  σ =  N/φA +  βM/W(1-0.8N/NEX)", True, False)
			WriteZWL_U_D("  = 1.43×1000/0.82/451.60 + 1.0×1.43×1000×30/186992/(1-0.8*1.43/248.72) ", True, False)
			WriteZWL_U_D("  = 4.10N/mm2", True, False)
			WriteZWL_U_D("  σ<[f]=215N/mm2,满足设计要求。", True, False)


			WriteZWL_U_D("  插销处钢管薄壁端面承压承载力验算抗剪承载力验算", True, False)
			WriteZWL_U_D("  fc =  N/Ac =1.43×1000/60.00 = 23.80N/mm2", True, False)
			WriteZWL_U_D("  其中 Ac = 2dt = 2×12.00×2.50=60.00mm2", True, False)
			WriteZWL_U_D("  fc<[fc]=320N/mm2,满足设计要求。", True, False)
			WriteZWL_U_D("  = 14.88×1000/0.46/451.60 + 1.0×14.88×1000×30/6233/(1-0.814.88/64.28) ", True, False)
			WriteZWL_U_D("  = 159.81N/mm2", True, False)
			WriteZWL_U_D("  σ<[f]=215N/mm2,满足设计要求。", True, False)
			WriteZWL("2.插销抗剪承载力验算()", True, False)
			WriteZWL_U_D("  插销的直径为φ12mm，则其截面面积为A=113.10mm2", True, False)
			WriteZWL_U_D("  fv =  N/2A =14.88×1000/(2×113.10)=65.78N/mm2", True, False)
			WriteZWL_U_D("  fv<[fv]=125N/mm2,插销抗剪满足设计要求。", True, False)
			WriteZWL("3.插销处钢管薄壁端面承压承载力验算抗剪承载力验算", True, False)
			WriteZWL_U_D("  fc =  N/Ac =14.88×1000/60.00 = 247.97N/mm2", True, False)
			WriteZWL_U_D("  其中 Ac = 2dt = 2×12.00×2.50=60.00mm2", True, False)
			WriteZWL_U_D("  fc<[fc]=320N/mm2,满足设计要求。", True, False)


		Next


		RetMyRecht = Nothing
	End Sub

End Class
