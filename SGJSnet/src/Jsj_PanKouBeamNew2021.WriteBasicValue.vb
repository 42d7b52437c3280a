' Writes the standards and calculation-parameters section of the beam formwork support report. It
' reads a sequential data file in a fixed order and inserts formatted text, superscripts and a
' diagram into the shared rich-text control. Material, tube-size and layout settings come from
' getdata(FindValue(...)), while the numeric values come from the file through Input. Every Input
' and LineInput must therefore keep the same order and count as the data in the file, and some
' values are read without being printed only to keep the position aligned. It also sets shared
' fields such as nMark_GuiFan, the load factors, fStrengthPole and fStrengthPoleH.
Imports DevExpress.XtraEditors
Imports System.Math
Imports TxCompDataBase
Imports AxSHOWIMGLib
Imports TxCompTable
Imports System.Data.SqlClient

Partial Public Class Jsj_PanKouBeamNew2021
	Inherits SGJSnet.ClsBK
	''' <summary>
	''' nFileNum must be open for sequential input and positioned at the basic-value block. strPath
	''' and strWork are joined directly to file names, so both must end with a path separator.
	''' </summary>
	Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
		'读入以前该过程的所有基本参数，并根据指针所指的程序段将参数写入到WORD中
		Dim strText As String, nSetMark As Integer
		' Z, B, H, fDuijiaxishu, fStrengthSteel and fStrengthBeisheng1 are reused for successive
		' unrelated file values, so their names describe only some of the things they hold.
		Dim fDuijiaxishu As Single, fStrengthSteel As Single, fStrengthBeisheng1 As Single, fS求和 As Single
		Dim j As Integer, m As Integer
		Dim Z As Single, B As Single, H As Single, nn As Integer, nLDMark As Integer, nLD As Integer
		Dim MyRechTxt2 As MyRechTxt2
		Dim xs As Single, ys As Single

		strText = ""
		' nSetMark picks the layout: 0 or 1 print the added-pole count and use the elevation
		' drawing from strWork, while 2 and 3 use the two double-channel bitmaps under strPath.
		nSetMark = Val(getdata(FindValue("梁底是否增加承重立杆2", "")))

		Dim nPKliganCaizhi As Integer = Val(getdata(FindValue("盘扣式立杆钢管材质", "")))

		Dim nPKhenggangCaizhi As Integer = Val(getdata(FindValue("盘扣式横杆钢管材质", "")))

		Dim fPKliganD1 As Single = Val(getdata(FindValue("盘扣式立杆钢管外径", "")))
		Dim fPKliganD2 As Single = Val(getdata(FindValue("盘扣式立杆钢管壁厚", "")))

		Dim fPKhenggangD1 As Single = Val(getdata(FindValue("盘扣式横杆钢管外径", "")))
		Dim fPKhenggangD2 As Single = Val(getdata(FindValue("盘扣式横杆钢管壁厚", "")))

		Dim fPKcoef1 As Single = Val(getdata(FindValue("盘扣式承载力设计值调整系数", "")))
		' Val of an empty or missing setting gives 0, so the coefficient is clamped to at least 1.
		' This keeps the strength divisions below from dividing by zero or raising the strength.
		If fPKcoef1 < 1 Then fPKcoef1 = 1

		Dim sPKciLongguSelect As String = getdata(FindValue("盘扣式次龙骨选择", ""))
		Dim sPKtuoliangSelect As String = getdata(FindValue("盘扣式托梁选择", ""))

		' blnWind is only stored here for use by other sections.
		blnWind = Val(getdata(FindValue("盘扣式是否计算风载", "")))

		' Reads the leading header token so that the following Input calls start on the parameter
		' values.
		Input(nFileNum, strText)
		If False And strText <> "BASIC_VALUE:" Then
			MsgBox("参数信息和规范依据传输出错！")
		Else
			MyRechTxt2 = frmTestMyControl.MyRechTxt1
			' The code selector, importance coefficient, dead and live load factors and
			' steel-strength factor are stored in shared fields. The dead and live factors are
			' also copied to the global gf fields.
			Input(nFileNum, nMark_GuiFan)
			Input(nFileNum, gfImp_XiShu)
			Input(nFileNum, fDeadL_XiShu) : Input(nFileNum, fLiveL_XiShu) : Input(nFileNum, fSteelT_Strength)
			gfDeadL_XiShu = fDeadL_XiShu : gfLiveL_XiShu = fLiveL_XiShu

			SetHead_2(False)
			MyRechTxt2.InsertLineString("依据规范:", False)
			SetDefault(False)

			' nMark_GuiFan 0, 1 and 2 each add their own standards before the common list. Any
			' other value prints only the common list.
			If nMark_GuiFan = 0 Then
				MyRechTxt2.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
				MyRechTxt2.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)

			ElseIf nMark_GuiFan = 1 Then
				MyRechTxt2.InsertLineString("《建筑施工承插型盘扣式钢管支架安全技术规程》JGJ231-2010", False)

			ElseIf nMark_GuiFan = 2 Then
				WriteZWL(yGuifan("GB55023", False), True, False)
				WriteZWL(yGuifan("GB55006", False), True, False)
				WriteZWL(yGuifan("GB55005", False), True, False)

				MyRechTxt2.InsertLineString("《建筑施工承插型盘扣式钢管脚手架安全技术标准》JGJ/T231-2021", False)
				MyRechTxt2.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
				MyRechTxt2.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)

			End If

			MyRechTxt2.InsertLineString("《承插型盘扣式钢管支架构件》JG/T 503-2016", False)
			MyRechTxt2.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
			MyRechTxt2.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
			MyRechTxt2.InsertLineString("《钢结构设计标准》GB50017-2017", False)
			MyRechTxt2.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
			MyRechTxt2.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
			MyRechTxt2.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
			SetHead_2(False)
			MyRechTxt2.InsertLineString("计算参数:", False)
			SetDefault(False)

			' This first value is the reduction factor applied to the nominal steel strength. For
			' example, a factor of 0.9 with Q235 and fPKcoef1 of 1 gives 205×0.9/1 = 184.5 N/mm²,
			' printed as 184.5.
			Input(nFileNum, fStrengthSteel)
			If nPKliganCaizhi = 0 Then
				WriteZWL_U_D("立杆钢管选择Q235,强度为205N/mm#2#", True, False)
				fStrengthPole = 205 * fStrengthSteel / fPKcoef1
			Else
				WriteZWL_U_D("立杆钢管选择Q355,强度为300N/mm#2#", True, False)
				fStrengthPole = 300 * fStrengthSteel / fPKcoef1
			End If
			If nPKhenggangCaizhi = 0 Then
				WriteZWL_U_D("水平杆钢管选择Q235,强度为205N/mm#2#,", True, False)
				fStrengthPoleH = 205 * fStrengthSteel / fPKcoef1
			Else
				WriteZWL_U_D("水平杆钢管选择Q355,强度为300N/mm#2#,", True, False)
				fStrengthPoleH = 300 * fStrengthSteel / fPKcoef1
			End If
			' These lines print the raw setting text, so the adjustment coefficient shown is the
			' stored value rather than the clamped fPKcoef1.
			If nMark_GuiFan >= 2 Then
				WriteZWL_U_D("结构重要性系数取" & getdata(FindValue("盘扣式结构重要性系数", "")) & "；", True, False)
				WriteZWL_U_D("承载力设计值调整系数取" & getdata(FindValue("盘扣式承载力设计值调整系数", "")) & "；", True, False)
			End If
			WriteZWL_U_D("考虑脚手架重复使用和折旧情况：", True, False)
			WriteZW_U_D("立杆钢管强度设计值取" & Format(fStrengthPole, "###0.0") & "N/mm#2#，", False, False)
			WriteZWL_U_D("水平钢管强度设计值取" & Format(fStrengthPoleH, "###0.0") & "N/mm#2#。", True, False)

			Input(nFileNum, xs)
			MyRechTxt2.InsertString("模板支架搭设高度为" & Format(xs, "###0.0") & "m，", False)
			MyRechTxt2.InsertLineString("", False)

			' B and H first hold the beam width and depth in mm. B is then reused for the
			' longitudinal spacing, the step and the top step in metres.
			Input(nFileNum, B)
			Input(nFileNum, H)
			MyRechTxt2.InsertString("梁截面 B×D=" & Format(B, "###0") & "mm×", False)
			MyRechTxt2.InsertString(Format(H, "###0") & "mm，", False)

			Input(nFileNum, B)
			MyRechTxt2.InsertString("立杆的纵距(跨度方向) l=" & Format(B, "###0.00") & "m，", False)

			Input(nFileNum, B)
			MyRechTxt2.InsertString("脚手架步距 h=" & Format(B, "###0.00") & "m，", False)
			Input(nFileNum, B)
			MyRechTxt2.InsertString("脚手架顶层水平杆步距 h'=" & Format(B, "###0.00") & "m，", False)
			MyRechTxt2.InsertLineString("", False)

			MyRechTxt2.InsertLineString("立杆钢管选择：φ" & Format(fPKliganD1, "###0.00") & "×" & Format(fPKliganD2, "###0.00") & "mm", False)
			MyRechTxt2.InsertLineString("横杆钢管选择：φ" & Format(fPKhenggangD1, "###0.00") & "×" & Format(fPKhenggangD2, "###0.00") & "mm", False)

			' The first four values are read into nn and discarded to skip their file fields.
			' nLDMark is the number of added poles under the beam, and nLD is the layout type
			' checked at the extra text line below.
			Input(nFileNum, nn)
			Input(nFileNum, nn)
			Input(nFileNum, nn)
			Input(nFileNum, nn)
			Input(nFileNum, nLDMark)
			Input(nFileNum, nLD)
			If nSetMark = 0 Or nSetMark = 1 Then

				MyRechTxt2.InsertString("梁底增加" & Format(nLDMark, "#0") & "道承重立杆。", False)
				MyRechTxt2.InsertLineString("", False)

			End If
			Input(nFileNum, Z)
			Input(nFileNum, fDuijiaxishu)
			Input(nFileNum, fStrengthSteel)
			Input(nFileNum, fStrengthBeisheng1)
			' Each WriteUpNote("2") after "N/mm" adds the superscript that turns the unit into
			' N/mm².
			MyRechTxt2.InsertString("面板厚度" & Format(Z, "###0.00") & "mm，剪切强度", False)
			MyRechTxt2.InsertString(Format(fDuijiaxishu, "###0.00") & "N/mm", False)
			WriteUpNote("2", False)
			MyRechTxt2.InsertString("，抗弯强度" & Format(fStrengthSteel, "###0.00") & "N/mm", False)
			WriteUpNote("2", False)
			MyRechTxt2.InsertString("，弹性模量" & Format(fStrengthBeisheng1, "###0.00") & "N/mm", False)
			WriteUpNote("2", False)
			MyRechTxt2.InsertString("。", False)
			MyRechTxt2.InsertLineString("", False)
			' The timber section sizes and strengths are always read to keep the file position.
			' They are printed only when either the secondary-joist or jacking-beam material
			' setting equals 3.
			Input(nFileNum, m)
			Input(nFileNum, j)
			Input(nFileNum, Z)
			Input(nFileNum, fDuijiaxishu)
			Input(nFileNum, fStrengthSteel)
			If Val(getdata(FindValue("次龙骨材料类型", ""))) = 3# Or Val(getdata(FindValue("顶托内托梁材料类型", ""))) = 3# Then
				MyRechTxt2.InsertString("木方" & Format(m, "###0.00") & "×", False)
				MyRechTxt2.InsertString(Format(j, "###0.00") & "mm，剪切强度", False)
				MyRechTxt2.InsertString(Format(Z, "###0.00") & "N/mm", False)
				WriteUpNote("2", False)
				MyRechTxt2.InsertString("，抗弯强度" & Format(fDuijiaxishu, "###0.00") & "N/mm", False)
				WriteUpNote("2", False)
				MyRechTxt2.InsertString("，弹性模量" & Format(fStrengthSteel, "###0.00") & "N/mm", False)
				WriteUpNote("2", False)
				MyRechTxt2.InsertString("。", False)
				MyRechTxt2.InsertLineString("", False)

			End If

			If sPKciLongguSelect <> "" Then
				MyRechTxt2.InsertLineString("梁底次龙骨选用" & sPKciLongguSelect, False)
			End If
			' Input stops at a comma, but LineInput three lines down takes the rest of the line
			' whole, so any commas in that last text stay intact.
			Input(nFileNum, strText) : MyRechTxt2.InsertString(strText, False) : MyRechTxt2.InsertLineString("", False)
			' Layout types 6 to 9 store one extra text item in the file, which must be consumed
			' only in those cases.
			If nLD = 6 Or nLD = 7 Or nLD = 8 Or nLD = 9 Then
				Input(nFileNum, strText) : MyRechTxt2.InsertString(strText & "。", False) : MyRechTxt2.InsertLineString("", False)

			End If
			strText = LineInput(nFileNum) : MyRechTxt2.InsertString(strText, False) : MyRechTxt2.InsertLineString("", False)
			' Only the formwork and concrete weights are printed here. The other two values are
			' read to advance the file and are overwritten before use.
			Input(nFileNum, Z)
			Input(nFileNum, fDuijiaxishu)
			Input(nFileNum, fStrengthSteel)
			Input(nFileNum, fStrengthBeisheng1)
			MyRechTxt2.InsertString("模板自重" & Format(Z, "###0.00") & "kN/m", False)
			WriteUpNote("2", False)
			MyRechTxt2.InsertString("，混凝土钢筋自重" & Format(fDuijiaxishu, "###0.00") & "kN/m", False)
			' Superscript 3 gives kN/m³ for the concrete weight, while the formwork weight uses
			' kN/m².
			WriteUpNote("3", False)
			MyRechTxt2.InsertLineString("。", False)

			' The construction and stacking loads come from the class fields fShiGong and
			' fDuifang, not from the file.
			MyRechTxt2.InsertString("施工均布荷载标准值" & Format(fShiGong, "###0.00") & "kN/m", False)
			WriteUpNote("2", False)
			MyRechTxt2.InsertString("，堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m", False)
			WriteUpNote("2", False)
			MyRechTxt2.InsertLineString("。", False)

			' Each flag is followed by values that are always read. The slab data prints only when
			' the flag is 1, and the foundation data prints only when its own flag is 1.
			Input(nFileNum, nn)
			Input(nFileNum, Z) : Input(nFileNum, B)
			If nn = 1 Then
				MyRechTxt2.InsertString("梁两侧的楼板厚度" & Format(Z, "###0.00") & "m", False)
				MyRechTxt2.InsertString("，梁两侧的楼板计算长度" & Format(B, "###0.00") & "m。", False)
				MyRechTxt2.InsertLineString("", False)
			End If
			Input(nFileNum, nn) : Input(nFileNum, Z) : Input(nFileNum, B) : Input(nFileNum, fDuijiaxishu)
			If nn = 1 Then
				MyRechTxt2.InsertString("地基承载力特征值" & Format(Z, "###0") & "kN/m", False)
				WriteUpNote("2", False)
				MyRechTxt2.InsertString("，基础底面扩展面积" & Format(B, "###0.000") & "m", False)
				WriteUpNote("2", False)
				MyRechTxt2.InsertString("，地基承载力调整系数" & Format(fDuijiaxishu, "###0.00") & "。", False)
				MyRechTxt2.InsertLineString("", False)
			End If

			Input(nFileNum, Z)
			MyRechTxt2.InsertString("扣件计算折减系数取" & Format(Z, "###0.00") & "。", False)
			MyRechTxt2.InsertLineString("", False)

			If nSetMark = 0 Or nSetMark = 1 Then
				' Dir returns an empty string when the file is absent, so a missing drawing is
				' skipped without error and without its caption.
				If Dir(strWork & "yCAL_BEAM_H.WMF") <> "" Then
					WriteSpace(16, False)
					PowerBmp.Pow_InsertBmpFile(strWork & "yCAL_BEAM_H.WMF", 100, 100, True, False)
					MyRechTxt2.InsertLineString("           盘扣式梁模板支撑架立面简图", False)
				End If
			ElseIf nSetMark = 2 Then
				If Dir(strPath & "BMP\pk_bmp.bmp") <> "" Then
					WriteSpace(16, False)
					PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk_bmp.bmp", 90, 90, True, False)
					MyRechTxt2.InsertLineString("           盘扣式梁模板支撑架简图(双槽钢类型1)", False)
				End If
			ElseIf nSetMark = 3 Then
				If Dir(strPath & "BMP\pk2_bmp.bmp") <> "" Then
					WriteSpace(16, False)
					PowerBmp.Pow_InsertBmpFile(strPath & "BMP\pk2_bmp.bmp", 90, 90, True, False)
					MyRechTxt2.InsertLineString("           盘扣式梁模板支撑架简图(双槽钢类型2)", False)
				End If
			End If

			' All eight combination values are read whatever the code selector is, but they are
			' printed only for nMark_GuiFan 0. The totals fS求和 and ys are taken from the file, not
			' computed here.
			Input(nFileNum, Z) : Input(nFileNum, fDuijiaxishu) : Input(nFileNum, B) : Input(nFileNum, fStrengthSteel) : Input(nFileNum, fStrengthBeisheng1)
			Input(nFileNum, H) : Input(nFileNum, fS求和) : Input(nFileNum, ys)
			If nMark_GuiFan = 0 Then
				MyRechTxt2.InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
				MyRechTxt2.InsertLineString("", False)
				MyRechTxt2.InsertString("由可变荷载效应控制的组合S=", False)
				MyRechTxt2.InsertString("1.2×(" & Format(Z, "###0.00") & "×", False)
				MyRechTxt2.InsertString(Format(fDuijiaxishu, "###0.00") & "+", False)
				MyRechTxt2.InsertString(Format(B, "###0.00") & ")+", False)
				MyRechTxt2.InsertString(Format(fStrengthSteel, "###0.00") & "×", False)
				MyRechTxt2.InsertString(Format(fStrengthBeisheng1, "###0.00") & "=", False)
				MyRechTxt2.InsertString(Format(fS求和, "###0.000") & "kN/m", False)
				WriteUpNote("2", False)
				MyRechTxt2.InsertLineString("", False)

				MyRechTxt2.InsertString("由永久荷载效应控制的组合S=", False)
				MyRechTxt2.InsertString("1.35×" & Format(H, "###0.00") & "×", False)
				MyRechTxt2.InsertString(Format(fDuijiaxishu, "###0.00") & "+", False)
				MyRechTxt2.InsertString("0.7×" & Format(fStrengthSteel, "###0.00") & "×", False)
				MyRechTxt2.InsertString(Format(fStrengthBeisheng1, "###0.00") & "=", False)
				MyRechTxt2.InsertString(Format(ys, "###0.000") & "kN/m", False)
				WriteUpNote("2", False)
				MyRechTxt2.InsertLineString("", False)

				' When the two combinations are equal, the permanent-load branch is chosen. For
				' example, a live factor of 1.4 is then shown as 0.7×1.40=0.98.
				If fS求和 > ys Then
					MyRechTxt2.InsertLineString("由于可变荷载效应控制的组合S最大，", False)
					MyRechTxt2.InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(fStrengthSteel, "###0.00"), False)
					MyRechTxt2.InsertLineString("", False)
				Else
					MyRechTxt2.InsertLineString("由于永久荷载效应控制的组合S最大，", False)
					MyRechTxt2.InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(fStrengthSteel, "###0.00"), False)
					MyRechTxt2.InsertString("=" & Format(0.7 * fStrengthSteel, "###0.00"), False)
					MyRechTxt2.InsertLineString("", False)
				End If
			End If
			' nn is 1 for a slab on one side and 2 for slabs on both sides, and any other value
			' writes no point load. The five values are read in every case. The printed product
			' comes from the file as H, with the dead-load factor from the shared field as its
			' first factor.
			Input(nFileNum, nn)

			Input(nFileNum, Z) : Input(nFileNum, fStrengthSteel) : Input(nFileNum, B) : Input(nFileNum, fDuijiaxishu) : Input(nFileNum, H)
			If nn = 1 Or nn = 2 Then
				If nn = 1 Then WriteS_U_D("计算中考虑梁单侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
				If nn = 2 Then WriteS_U_D("计算中考虑梁两侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
				MyRechTxt2.InsertString("集中力大小为 F = ", False)

				WriteS_U_D(Format(fDeadL_XiShu, "###0.00") & "×" & Format(Z, "###0.000") & "×" & Format(fStrengthSteel, "###0.000") & "×" & Format(B, "###0.000") & "×", False, False)
				WriteS_U_D(Format(fDuijiaxishu, "###0.000") & "=" & Format(H, "###0.000") & "kN。", True, False)
			End If
			MyRechTxt2.InsertLineString("", False)

			' This last value is read only to consume the end of the block.
			Input(nFileNum, nn)

			WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
			' Clears the local reference to the shared control after the section is written, then
			' sets MdiMain.gPublicDog to 1.
			MyRechTxt2 = Nothing
			MdiMain.gPublicDog = 1
		End If
	End Sub

End Class
