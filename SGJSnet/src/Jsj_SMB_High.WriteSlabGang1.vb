' Writes the high formwork support sections of a calculation report into the shared rich text
' control frmTestMyControl.MyRechTxt1. It mixes fixed explanatory text and tables with values read
' one after another from an already open file through Input(nFileNum, ...). Nothing seeks or
' labels those fields, so each method's read order must match the order the values were written.
' Most results arrive precomputed and are only formatted; WriteKouJian_FF alone compares numbers
' itself. Each failed check writes a warning and sets gblnOpt to False, and no method here sets it
' back to True.
Imports System.IO '下面用到了Stream IO
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class Jsj_SMB_High
	Inherits ClsBK
	'支拖模板计算

#Region "墙模板支架"
#End Region
#Region "写模板支架计算书高支撑架常用系数表"
	''' <summary>
	''' Writes two fixed coefficient tables and their source note. Nothing is read from the file, so
	''' the call can sit anywhere without disturbing the Input sequence.
	''' </summary>
	Private Sub WriteXiShuList()
		Dim ftb As MyRechTxt2 = frmTestMyControl.MyRechTxt1
		WriteSpace(4, False)
		ftb.InsertString("表1  模板支架计算长度附加系数 k", False)
		WriteDownNote("1", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		WriteSpace(4, False)
		ftb.InsertString("———————————————————————————————————————", False)
		ftb.InsertLineString("", False)

		WriteSpace(4, False)
		' Step ranges are half-open: h = 0.9 falls in the first column and h = 1.2 in the second.
		' Each range pairs with the k value at the same position on the next row.
		ftb.InsertString("步距 h(m)     h≤0.9      0.9<h≤1.2    1.2<h≤1.5    1.5<h≤2.1", False)
		ftb.InsertLineString("", False)

		WriteSpace(4, False)
		ftb.InsertString("   k", False)
		WriteDownNote("1", False)
		SetDefault(False)
		ftb.InsertString("              1.243         1.185         1.167         1.163", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString("———————————————————————————————————————", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)


		WriteSpace(4, False)
		ftb.InsertString("表2  模板支架计算长度附加系数 k", False)
		WriteDownNote("2", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		WriteSpace(4, False)
		ftb.InsertString("—————————————————————————————————————————————", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		' Columns are total heights H, 13 in all. Each following row starts with its h+2a or u
		' value, then gives one coefficient per H column.
		ftb.InsertString("  H(m)  4      6      8     10     12     14     16     18    20     25     30     35     40", False)
		ftb.InsertLineString("", False)

		WriteSpace(4, False)
		ftb.InsertString("h+2a或u", False)
		WriteDownNote("1", False)
		ftb.InsertString("h(m)", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 1.35  1.0  1.014  1.026  1.039  1.042  1.054  1.061  1.081  1.092  1.113  1.137  1.155  1.173", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 1.44  1.0  1.012  1.022  1.031  1.039  1.047  1.056  1.064  1.072  1.092  1.111  1.129  1.149", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 1.53  1.0  1.007  1.015  1.024  1.031  1.039  1.047  1.055  1.062  1.079  1.097  1.114  1.132", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 1.62  1.0  1.007  1.014  1.021  1.029  1.036  1.043  1.051  1.056  1.074  1.090  1.106  1.123", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 1.80  1.0  1.007  1.014  1.020  1.026  1.033  1.040  1.046  1.052  1.067  1.081  1.096  1.111", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 1.92  1.0  1.007  1.012  1.018  1.024  1.030  1.035  1.042  1.048  1.062  1.076  1.090  1.104", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 2.04  1.0  1.007  1.012  1.018  1.022  1.029  1.035  1.039  1.044  1.060  1.073  1.087  1.101", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 2.25  1.0  1.007  1.010  1.016  1.020  1.027  1.032  1.037  1.042  1.057  1.070  1.081  1.094", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString(" 2.70  1.0  1.007  1.010  1.016  1.020  1.027  1.032  1.037  1.042  1.053  1.066  1.078  1.091", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		ftb.InsertString("—————————————————————————————————————————————————", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)

		WriteSpace(4, False)
		ftb.InsertString("以上表参照 杜荣军：《扣件式钢管模板高支撑架设计和使用安全》", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)
		' Setting ftb to Nothing only drops the local reference; the control keeps everything
		' written into it.
		ftb = Nothing
	End Sub
#End Region
#Region "写高支撑架的构造措施的相关文本"
	''' <summary>
	''' Writes fixed construction guidance as seven numbered headings, each followed by lettered
	''' items indented six spaces instead of four. Like WriteXiShuList, it reads nothing from the
	''' file.
	''' </summary>
	Private Sub WriteShiGongText()
		Dim ftb As MyRechTxt2 = frmTestMyControl.MyRechTxt1

		WriteSpace(4, False)
		ftb.InsertString("除了要遵守《扣件架规范》的相关要求外，还要考虑以下内容", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)

		WriteSpace(4, False)
		' The SetBlackBold call before each heading and the SetDefault call after its line break
		' bracket the heading, so the lettered items that follow go back to the default style.
		SetBlackBold(False)
		ftb.InsertString("1.模板支架的构造要求：", False)
		ftb.InsertLineString("", False)
		SetDefault(False)

		WriteSpace(6, False)
		ftb.InsertString("a.梁板模板高支撑架可以根据设计荷载采用单立杆或双立杆；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("b.立杆之间必须按步距满设双向水平杆，确保两方向足够的设计刚度；", False)
		ftb.InsertLineString("", False)

		WriteSpace(6, False)
		ftb.InsertString("c.梁和楼板荷载相差较大时，可以采用不同的立杆间距，但只宜在一个方向变距、而另一个方向不变。", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)

		WriteSpace(4, False)
		SetBlackBold(False)
		ftb.InsertString("2.立杆步距的设计：", False)
		ftb.InsertLineString("", False)
		SetDefault(False)

		WriteSpace(6, False)
		ftb.InsertString("a.当架体构造荷载在立杆不同高度轴力变化不大时，可以采用等步距设置；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("b.当中部有加强层或支架很高，轴力沿高度分布变化较大，可采用下小上大的变步距设置，但变化不要过多；", False)
		ftb.InsertLineString("", False)

		WriteSpace(6, False)
		ftb.InsertString("c.高支撑架步距以0.9--1.5m为宜，不宜超过1.5m。", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		SetBlackBold(False)
		ftb.InsertString("3.整体性构造层的设计：", False)
		ftb.InsertLineString("", False)
		SetDefault(False)

		WriteSpace(6, False)
		ftb.InsertString("a.当支撑架高度≥20m或横向高宽比≥6时，需要设置整体性单或双水平加强层；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("b.单水平加强层可以每4--6米沿水平结构层设置水平斜杆或剪刀撑，且须与立杆连接，设置斜杆层数要大于水平框格总数的1/3；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("c.双水平加强层在支撑架的顶部和中部每隔10--15m设置，四周和中部每10--15m设竖向斜杆，使其具有较大刚度和变形约束的空间结构层；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("d.在任何情况下，高支撑架的顶部和底部（扫地杆的设置层）必须设水平加强层。", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)

		WriteSpace(4, False)
		SetBlackBold(False)
		ftb.InsertString("4.剪刀撑的设计：", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		WriteSpace(6, False)
		ftb.InsertString("a.沿支架四周外立面应满足立面满设剪刀撑；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("b.中部可根据需要并依构架框格的大小，每隔10--15m设置。", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		SetBlackBold(False)
		ftb.InsertString("5.顶部支撑点的设计：", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		WriteSpace(6, False)
		ftb.InsertString("a.最好在立杆顶部设置支托板，其距离支架顶层横杆的高度不宜大于400mm；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("b.顶部支撑点位于顶层横杆时，应靠近立杆，且不宜大于200mm；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("c.支撑横杆与立杆的连接扣件应进行抗滑验算，当设计荷载N≤12kN时，可用双扣件；大于12kN时应用顶托方式。", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)

		WriteSpace(4, False)
		SetBlackBold(False)
		ftb.InsertString("6.支撑架搭设的要求：", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		WriteSpace(6, False)
		ftb.InsertString("a.严格按照设计尺寸搭设，立杆和水平杆的接头均应错开在不同的框格层中设置；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("b.确保立杆的垂直偏差和横杆的水平偏差小于《扣件架规范》的要求；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("c.确保每个扣件和钢管的质量是满足要求的，每个扣件的拧紧力矩都要控制在45-60N.m，钢管不能选用已经长期使用发生变形的；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("d.地基支座的设计要满足承载力的要求。", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)
		WriteSpace(4, False)
		SetBlackBold(False)
		ftb.InsertString("7.施工使用的要求：", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		WriteSpace(6, False)
		ftb.InsertString("a.精心设计混凝土浇筑方案，确保模板支架施工过程中均衡受载，最好采用由中部向两边扩展的浇筑方式；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("b.严格控制实际施工荷载不超过设计荷载，对出现的超过最大荷载要有相应的控制措施，钢筋等材料不能在支架上方堆放；", False)
		ftb.InsertLineString("", False)
		WriteSpace(6, False)
		ftb.InsertString("c.浇筑过程中，派人检查支架和支承情况，发现下沉、松动和变形情况及时解决。", False)
		ftb.InsertLineString("", False)
		ftb = Nothing
	End Sub
#End Region
#Region "梁板模式支拖计算："
	''' <summary>
	''' Checks fastener anti-slip capacity. In order, it reads a mode flag, the single-fastener
	''' capacity and, only when the flag is not 0, the maximum support reaction and one more
	''' integer. With flag 0 the reaction is never read, so the file layout must match that branch.
	''' </summary>
	Private Sub WriteKouJian_FF(ByVal nFileNum As Integer, ByVal strPath As String)
		Dim fValue As Single, Rc As Single, Rc_2 As Single, N As Single	　'Rc_2用于双扣件时的应用
		Dim nValue As Integer, nKouJian As Integer							 '当nValue=0时当构件上部荷载没有传给立杆时，无需校核扣件的抗滑移承载能力
		Dim ftb As MyRechTxt2 = frmTestMyControl.MyRechTxt1
		Input(nFileNum, nValue)
		ftb.InsertLineString("纵向或横向水平杆与立杆连接时，扣件的抗滑承载力按照下式计算:", False)
		WriteSpace(32, False)
		' bln decides both whether γ0 appears in the printed inequality and, further down, whether
		' gfImp_XiShu multiplies the reaction.
		If bln = False Then
			' A flag value of 2 adds the 1.05 factor to the printed formula, and the checks below
			' apply it to the reaction.
			If nValue = 2 Then
				WriteZW_U_D("1.05R ≤ R&c&", False, False)
			Else
				WriteZW_U_D("R ≤ R&c&", False, False)
			End If
		Else
			If nValue = 2 Then
				WriteZW_U_D("1.05γ&0&R ≤ R&c&", False, False)
			Else
				WriteZW_U_D("γ&0&R ≤ R&c&", False, False)
			End If
		End If
		ftb.InsertLineString("", False)
		Input(nFileNum, fValue)
		ftb.InsertString("其中 R", False)
		WriteDownNote("c", False)
		' The double-fastener capacity is fValue × 12 / 8, e.g. 8.00 kN single gives 12.00 kN
		' double. Rc_2 uses the same ratio, so the printed and checked capacities agree.
		ftb.InsertString(" —— 扣件抗滑承载力设计值,单扣件取" & Format(fValue, "###0.00") & "kN,双扣件取" & Format(fValue * 12.0 / 8.0, "###0.00") & "kN；", False)
		ftb.InsertLineString("", False)
		ftb.InsertString("　　 R —— 纵向或横向水平杆传给立杆的竖向作用力设计值；", False)
		ftb.InsertLineString("", False)
		Rc = fValue
		Rc_2 = fValue * 12.0 / 8.0
		If nValue = 0 Then
			ftb.InsertLineString("上部荷载没有通过纵向或横向水平杆传给立杆，无需计算。", False)
		Else
			' Read only in this branch; this field is the maximum support reaction R.
			Input(nFileNum, fValue)
			If bln = False Then
				N = fValue
				ftb.InsertString("计算中R取最大支座反力，R=" & Format(fValue, "###0.00") & "kN", False)
			Else
				' With bln True the checked value is γ0·R, e.g. 1.10 × 10.00 = 11.00 kN. With bln
				' False it is R unchanged.
				N = gfImp_XiShu * fValue
				WriteZW_U_D("计算中R取最大支座反力，" & "γ&0&R= " & Format(gfImp_XiShu, "###0.00") & "×" & Format(fValue, "###0.00") & "=" & Format(gfImp_XiShu * fValue, "###0.00") & "kN", False, False)
			End If
			ftb.InsertLineString("", False)
			' This test must come before the next Input, because that read overwrites nValue. The
			' 1.05 factor applies after γ0: flag 2, bln False and R = 10.00 give N = 10.50 kN.
			If nValue = 2 Then N = 1.05 * N
			Input(nFileNum, nValue)
			' The choice between single and double fasteners comes from the stored setting
			' 落地式平台扣件选择1, not from the file. A value of 0 means single and any other value double;
			' Val returns 0 for non-numeric text, which selects single.
			nKouJian = CType(Val(GetData(FindValue("落地式平台扣件选择1", ""))), Integer)
			If nKouJian = 0 Then
				' The comparison is strict, so N equal to the capacity fails. With Rc = 8.00 and N
				' = 10.50, the single fastener fails, while the double fastener passes against
				' Rc_2 = 12.00.
				If N < Rc Then
					WriteW("选用单扣件，抗滑承载力的设计计算满足要求!", True, True, False)
				Else
					WriteW("选用单扣件，抗滑承载力的设计计算不满足要求，建议可以考虑双扣件或调整立杆纵距或排距!!", False, True, True)
					gblnOpt = False
				End If
			Else
				If N < Rc_2 Then
					WriteW("选用双扣件,抗滑承载力的设计计算满足要求!", True, True, False)
				Else
					WriteW("选用双扣件,抗滑承载力的设计计算不满足要求，建议可以考虑调整立杆纵距或排距!!", False, True, True)
					gblnOpt = False
				End If
			End If

			ftb.InsertLineString("", False)
			SetDefault(False)
		End If
		ftb = Nothing
	End Sub
#End Region

#Region "梁板模式支拖计算："
	''' <summary>
	''' Writes a fixed note that the longitudinal tube is only constructive. None of its parameters
	''' are used, so no file field is consumed here.
	''' </summary>
	Private Sub WriteBeamSmallGan2(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
		'strWork工况名
		Dim ftb As MyRechTxt2 = frmTestMyControl.MyRechTxt1
		ftb.InsertLineString("", False)
		ftb.InsertString("纵向钢管只起构造作用，通过扣件连接到立杆。", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)
		ftb = Nothing
	End Sub
#End Region
#Region "写墙模板支架：模板计算"
	''' <summary>
	''' Writes the joist section: a header string, the line loads, the concentrated force, then the
	''' joist checks handed to ComMB_Fun.WriteBookFunction. WriteLianLoad gets the same file number,
	''' so the three reads after it continue from wherever it leaves the file position.
	''' </summary>
	Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
		'面板
		Dim fvalue As Single, fvalue1 As Single, fvalue2 As Single
		Dim strValue As String
		strValue = ""
		' Consumes the section label field so that later reads line up; its text is not printed.
		Input(nFileNum, strValue)
		Dim ftb As MyRechTxt2 = frmTestMyControl.MyRechTxt1
		ftb.InsertLineString("", False)
		ftb.InsertString("龙骨按照均布荷载计算。", False)
		ftb.InsertLineString("", False)

		'*********************************************************
		SetBlackBold(False)
		WriteT3("1.荷载的计算", False)
		ftb.InsertLineString("", False)

		SetDefault(False)
		WriteLianLoad(nFileNum, strPath)

		Input(nFileNum, fvalue)
		Input(nFileNum, fvalue1)
		Input(nFileNum, fvalue2)
		ftb.InsertString("计算单元内的龙骨集中力为(" & Format(fvalue, "###0.000") & "+", False)
		ftb.InsertString(Format(fvalue1, "###0.000") & ")" & "×", False)
		ftb.InsertString(Format(fvalue2, "###0.000"), False)
		' This product is computed here rather than read, e.g. (1.200 + 0.800) × 0.900 = 1.800 kN.
		ftb.InsertString("=" & Format((fvalue + fvalue1) * fvalue2, "###0.000") & "kN", False)
		ftb.InsertLineString("", False)
		ftb = Nothing


		' my2 refers to the same control as ftb, so switching variables after ftb = Nothing writes
		' to the same document.
		Dim my2 As MyRechTxt2 = frmTestMyControl.MyRechTxt1


		SetBlackBold(False)
		WriteT3("2.龙骨的计算", False)
		my2.InsertLineString("", False)
		SetDefault(False)
		' Passes the class's gfImp_XiShu and bln on to section 4. Section 26 is added only when
		' nMark_GuiFan is 3, and always with factor 1 and False.
		ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, gfImp_XiShu, bln)
		If nMark_GuiFan = 3 Then ComMB_Fun.WriteBookFunction(26, nFileNum, strWork, strPath, 1, False)
		my2 = Nothing
	End Sub
#End Region
#Region "梁板模式支拖计算上部纵向钢管的验算："
	''' <summary>
	''' Prints the longitudinal steel tube check as a three-span continuous beam: loads, bending
	''' strength and deflection. Every number shown is read from the file in a fixed order. The only
	''' branching is on two pass flags read from the file, which choose the message and may clear
	''' gblnOpt.
	''' </summary>
	Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)   '上部纵向钢管的验算
		Dim fB1 As Single, fB2 As Single, fH As Single, fC As Single, fD As Single, fE As Single
		Dim nValue As Integer
		Dim str As String = ""
		'*********************************************************
		Input(nFileNum, str)    '写板：纵向钢管的计算
		Dim ftb As MyRechTxt2 = frmTestMyControl.MyRechTxt1
		ftb.InsertLineString("", False)
		ftb.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为", False)
		ftb.InsertLineString("", False)
		' WritePlateSect is given the same file number, so any fields it reads come between the
		' header string and the load values.
		ComMB_Fun.WritePlateSect(nFileNum)
		WriteSpace(16, False)
		' strPath is joined directly to BMP\..., so it must end with a path separator for the
		' bitmap to be found.
		PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_4.BMP", 100.0#, 100.0#, True, False)
		SetDefault(False)
		WriteSpace(28, False)
		ftb.InsertString("纵向钢管计算简图", False)
		ftb.InsertLineString("", False)

		WriteT3("1.荷载的计算：", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		'脚手板自重线荷载(kN/m)：
		Input(nFileNum, fB1)
		Input(nFileNum, fB2)
		Input(nFileNum, fC)
		Input(nFileNum, fE)
		ftb.InsertString("(1)脚手板自重线荷载(kN/m)：", False)
		ftb.InsertLineString("", False)
		WriteSpace(12, False)
		ftb.InsertString("q", False)
		WriteDownNote("1", False)
		ftb.InsertString(" = ", False)
		ftb.InsertString(Format(fB2, "###0.000") & "×", False)
		ftb.InsertString(Format(fC, "###0.000") & "", False)
		ftb.InsertString("=" & Format(fE, "###0.000") & "kN/m", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)

		'堆放材料的自重线荷载(kN/m)：
		Input(nFileNum, fB1)
		Input(nFileNum, fB2)
		Input(nFileNum, fE)
		ftb.InsertString("(2)堆放材料的自重线荷载(kN/m)：", False)
		ftb.InsertLineString("", False)
		WriteSpace(12, False)
		ftb.InsertString("q", False)
		' Subscripts 21 and 22 label the two live-load parts, which are summed into q2 further
		' down.
		WriteDownNote("21", False)
		ftb.InsertString(" = " & Format(fB1, "###0.000") & "×", False)
		ftb.InsertString(Format(fB2, "###0.000"), False)
		ftb.InsertString("=" & Format(fE, "###0.000") & "kN/m", False)
		ftb.InsertLineString("", False)

		ftb.InsertLineString("", False)
		'施工荷载标准值(kN/m)：
		ftb.InsertString("(3)施工荷载标准值(kN/m)：", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)
		Input(nFileNum, fB1)
		Input(nFileNum, fB2)
		Input(nFileNum, fE)
		WriteSpace(12, False)
		ftb.InsertString("q", False)
		WriteDownNote("22", False)
		ftb.InsertString(" = " & Format(fB1, "###0.000") & "×", False)
		ftb.InsertString(Format(fB2, "###0.000"), False)
		ftb.InsertString("=" & Format(fE, "###0.000") & "kN/m", False)
		ftb.InsertLineString("", False)

		ftb.InsertLineString("", False)
		Input(nFileNum, fB1)
		Input(nFileNum, fB2)
		Input(nFileNum, fE)
		ftb.InsertString("经计算得到，活荷载标准值 q", False)
		WriteDownNote("2", False)
		' q2 is the sum of the two live parts, all three values read, e.g. 0.500 + 1.000 = 1.500
		' kN/m.
		ftb.InsertString(" = " & Format(fB1, "###0.000") & "+", False)
		ftb.InsertString(Format(fB2, "###0.000"), False)
		ftb.InsertString("=" & Format(fE, "###0.000") & "kN/m", False)
		ftb.InsertLineString("", False)

		WriteT3("2.抗弯强度计算", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		ftb.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。", False)
		ftb.InsertLineString("", False)
		ftb.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)
		ftb.InsertString("最大弯矩计算公式如下:", False)
		ftb.InsertLineString("", False)

		WriteSpace(16, False)
		PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_3.BMP", 100.0#, 100.0#, True, False)
		SetDefault(False)
		ftb.InsertLineString("", False)
		ftb.InsertString("最大支座力计算公式如下:", False)
		ftb.InsertLineString("", False)

		WriteSpace(16, False)
		PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_5.BMP", 100.0#, 100.0#, True, False)
		SetDefault(False)
		Input(nFileNum, fB1)
		Input(nFileNum, fB2)
		ftb.InsertString("静荷载 q1 = ", False)
		' The factor printed is the class field fDeadL_XiShu, while the multiplier and product
		' come from the file. The line is consistent only if the file was written using the same
		' factor.
		ftb.InsertString(Format(fDeadL_XiShu, "###0.00") & "×", False)
		ftb.InsertString(Format(fB1, "###0.000") & "=", False)
		ftb.InsertString(Format(fB2, "###0.000") & "kN/m", False)
		ftb.InsertLineString("", False)

		Input(nFileNum, fB1)
		Input(nFileNum, fB2)
		Input(nFileNum, fC)
		ftb.InsertString("活荷载 q2 = ", False)
		' Both live parts get the same factor fLiveL_XiShu, e.g. 1.40 × 0.500 + 1.40 × 1.000 =
		' 2.100 kN/m.
		ftb.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
		ftb.InsertString(Format(fB1, "###0.000") & "+", False)
		ftb.InsertString(Format(fLiveL_XiShu, "###0.00") & "×", False)
		ftb.InsertString(Format(fB2, "###0.000") & "=", False)
		ftb.InsertString(Format(fC, "###0.000") & "kN/m", False)
		ftb.InsertLineString("", False)
		ftb.InsertLineString("", False)

		' Read order is q1, q2, then span, so fC holds q2 and fB2 the span. M = (0.10 q1 + 0.117
		' q2) l², e.g. (0.10 × 1.000 + 0.117 × 2.100) × 1.20² ≈ 0.498 kN.m.
		Input(nFileNum, fB1)
		Input(nFileNum, fC)
		Input(nFileNum, fB2)
		Input(nFileNum, fE)
		ftb.InsertString("最大弯矩 M", False)
		WriteDownNote("max", False)
		ftb.InsertString("=(0.10×" & Format(fB1, "###0.000") & "+", False)
		ftb.InsertString("0.117×" & Format(fC, "###0.000") & ")" & "×", False)
		ftb.InsertString(Format(fB2, "###0.000"), False)
		WriteUpNote("2", False)
		ftb.InsertString("=" & Format(fE, "###0.000") & "kN.m", False)
		ftb.InsertLineString("", False)
		' The support force reuses q1, q2 and span from the moment line; only its result is read,
		' e.g. (1.1 × 1.000 + 1.2 × 2.100) × 1.20 = 4.344 kN.
		Input(nFileNum, fE)
		ftb.InsertString("最大支座力 N = (1.1×" & Format(fB1, "###0.000"), False)
		ftb.InsertString("+1.2×" & Format(fC, "###0.00"), False)
		ftb.InsertString(")×" & Format(fB2, "###0.00"), False)
		ftb.InsertString("=" & Format(fE, "###0.000") & "kN", False)
		ftb.InsertLineString("", False)

		' Stress is M × 10^6 / W, which turns kN.m into N.mm over a section modulus in mm³. For
		' example, 0.498 × 10^6 / 5080.0 ≈ 98.03 N/mm².
		Input(nFileNum, fB1)
		Input(nFileNum, fB2)
		Input(nFileNum, fE)

		ftb.InsertString("抗弯计算强度 f", False)
		ftb.InsertString("=" & Format(fB1, "###0.000") & "×10", False)
		WriteUpNote("6", False)
		ftb.InsertString("/" & Format(fB2, "###0.0"), False)
		ftb.InsertString("=" & Format(fE, "###0.00") & "N/mm", False)
		WriteUpNote("2", False)
		ftb.InsertLineString("", False)

		' The outcome is a flag from the file: 1 passes and anything else fails. fSteelT_Strength
		' only appears in the message text.
		Input(nFileNum, nValue)
		If nValue = 1 Then
			WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
		Else
			WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
			gblnOpt = False
		End If
		SetDefault(False)
		ftb.InsertLineString("", False)

		SetBlackBold(False)
		WriteT3("3.挠度计算", False)
		ftb.InsertLineString("", False)
		SetDefault(False)
		ftb.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度", False)
		ftb.InsertLineString("", False)

		ftb.InsertLineString("", False)
		ftb.InsertString("计算公式如下:", False)
		ftb.InsertLineString("", False)
		WriteSpace(16, False)
		PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_1_2.BMP", 100.0#, 100.0#, True, False)
		SetDefault(False)

		'静荷载 q1 =
		'活荷载 q2 =
		Input(nFileNum, fB1)
		ftb.InsertString("静荷载 q1 = ", False)
		ftb.InsertString(Format(fB1, "###0.000") & "kN/m", False)
		ftb.InsertLineString("", False)

		Input(nFileNum, fB1)
		Input(nFileNum, fB2)
		Input(nFileNum, fC)
		ftb.InsertString("活荷载 q2 = ", False)
		ftb.InsertString(Format(fB1, "###0.000") & "+", False)
		ftb.InsertString(Format(fB2, "###0.000") & "=", False)
		ftb.InsertString(Format(fC, "###0.000") & "kN/m", False)
		ftb.InsertLineString("", False)

		Input(nFileNum, fB1)
		Input(nFileNum, fH)
		Input(nFileNum, fB2)
		Input(nFileNum, fC)
		Input(nFileNum, fD)
		Input(nFileNum, fE)
		ftb.InsertLineString("", False)

		ftb.InsertString("三跨连续梁均布荷载作用下的最大挠度", False)
		ftb.InsertLineString("", False)

		ftb.InsertString("V=(0.677×", False)
		ftb.InsertString(Format(fB1, "###0.000") & "+0.990×", False)
		ftb.InsertString(Format(fH, "###0.000") & ")×", False)
		ftb.InsertString(Format(fB2, "###0.0"), False)
		WriteUpNote("4", False)
		ftb.InsertString("/(100×" & Format(fC, "###0.00") & "×10", False)
		WriteUpNote("5", False)
		ftb.InsertString("×" & Format(fD, "###0.0") & ")", False)
		ftb.InsertString("=" & Format(fE, "###0.000") & "mm", False)
		ftb.InsertLineString("", False)

		' The span is read again only for the message, whose limit is span/150 and 10 mm, e.g.
		' 1200 / 150 = 8 mm. The pass or fail outcome comes from the flag read next.
		Input(nFileNum, fB1)
		Input(nFileNum, nValue)
		If nValue = 1 Then
			WriteW("纵向钢管的最大挠度小于" & Format(fB1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
		Else
			WriteW("纵向钢管的最大挠度大于" & Format(fB1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
			gblnOpt = False
		End If
		ftb.InsertLineString("", False)
		ftb = Nothing
	End Sub

#End Region

End Class
