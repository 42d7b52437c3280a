' Builds the menu definitions for seven calculation groups by writing them into consecutive
' columns of the shared two-row table gMenuItem. Row 0 of each column holds the caption shown to
' the user, and row 1 holds a comma-separated descriptor. Each Private Sub takes the column where
' its group starts, writes a header column whose descriptor begins with the literal a, then writes
' one column per item whose descriptor begins with an item code. The start index is passed ByVal,
' so the caller's variable never moves, and the end position comes back only through the ByRef
' lngT. A caller placing groups one after another has to use that returned value to choose the
' next start, or groups overwrite each other's columns.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Module MdiMenu
#Region "成员方法"

	'脚手架
	Private Sub SetMenuJSJ_2017(ByVal lngTemp As Long, ByRef lngT As Long)
		' Header column of the group. Its third field, 0, is repeated in every item descriptor
		' below, which ties those items to this header.
		gMenuItem(0, lngTemp) = "脚手架(&M)"
		gMenuItem(1, lngTemp) = "a,1,0,1"
		' lngTemp is a local copy because it is ByVal, so this and every later increment only
		' steps through this group's columns.
		lngTemp = lngTemp + 1
        ' The & in a caption marks the keyboard access key for that menu entry. Most entries in
        ' this group share &M, so that key alone does not pick out one entry.
        gMenuItem(0, lngTemp) = "双排钢管脚手架(扣件)(&M)"
        ' Item descriptor with four fields: the item code (20023), the constant 1, the group
        ' number 0 matching the header, and a short tag. KJS is the tag of eight items in this
        ' group, so the tag alone does not identify an item.
        gMenuItem(1, lngTemp) = "20023,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排钢管脚手架(碗扣)(&M)"
        ' Item codes do not share one format. Five-digit, nine-digit and letter-prefixed codes
        ' (SH004, A11202) all occur, so the first field is text rather than a number.
        gMenuItem(1, lngTemp) = "201706001,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排钢管脚手架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "14006,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地钢管脚手架(门式)(&M)"
        gMenuItem(1, lngTemp) = "20041,1,0,MLDJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "20024,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架带联梁(扣件)(&M)"
        gMenuItem(1, lngTemp) = "20025,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑脚手架阳角型钢计算(&T)"
        gMenuItem(1, lngTemp) = "20034,1,0,YJXG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢管悬挑脚手架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "20030,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "多排悬挑脚手架主梁(&M)"
        gMenuItem(1, lngTemp) = "14002,1,0,ZJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂钢管脚手架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "20051,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂钢管脚手架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "201801001,1,0,PJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂钢管脚手架(门式)(&M)"
        gMenuItem(1, lngTemp) = "201801002,1,0,MJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "附着式升降脚手架(爬架)(&M)"
        gMenuItem(1, lngTemp) = "14001,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "高处作业吊篮(&M)"
        gMenuItem(1, lngTemp) = "14003,1,0,DLJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "木脚手架计算(&M)"
        gMenuItem(1, lngTemp) = "20031,1,0,MJSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式卸料平台(&M)"
        gMenuItem(1, lngTemp) = "20027,1,0,XLPT"
        lngTemp = lngTemp + 1
        ' XLPT is also the tag of the floor-standing platform item above. Only the item code
        ' separates the two.
        gMenuItem(0, lngTemp) = "悬挑式卸料平台(&M)"
        gMenuItem(1, lngTemp) = "20021,1,0,XLPT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "上海型钢悬挑脚手架计算(&S)"
        gMenuItem(1, lngTemp) = "SH004,1,0,XTJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "上海型钢悬挑脚手架带联梁计算(&D)"
        gMenuItem(1, lngTemp) = "SH005,1,0,XTLL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式脚手架方案(&M)"
        gMenuItem(1, lngTemp) = "A11202,1,0,LDSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式脚手架方案(&M)"
        gMenuItem(1, lngTemp) = "A11203,1,0,XTSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式带联梁脚手架方案(&M)"
        gMenuItem(1, lngTemp) = "A11205,1,0,XTLD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "碗扣式脚手架方案(&M)"
        gMenuItem(1, lngTemp) = "A11206,1,0,WKSJ"
		lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式卸料平台方案(&M)"
        gMenuItem(1, lngTemp) = "A11204,1,0,XTPT"
		' lngT receives the index of the last column written, not the one after it. With a start
		' of 0, the header is at 0, the 24 items fill columns 1 to 24, and lngT becomes 24. Every
		' other method here adds 1 before this assignment and returns the next free column
		' instead.
		lngT = lngTemp
	End Sub
	'模板
	Private Sub SetMenuMB_2017(ByVal lngTemp As Long, ByRef lngT As Long)
		' Header for group 1. Its fourth field is 1, as in the scaffolding, crane-foundation,
		' vertical-transport and lifting headers, while the concrete and municipal headers use 0.
		gMenuItem(0, lngTemp) = "模板(&M)"
		gMenuItem(1, lngTemp) = "a,1,1,1"
		lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板木支撑计算(&M)"
        gMenuItem(1, lngTemp) = "10017,1,1,LZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁侧模板计算(&M)"
        gMenuItem(1, lngTemp) = "10034,1,1,DCZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "10021,1,1,LGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(碗扣)(&M)"
        ' Tag jsj is shared with the bowl-buckle floor-slab item (201706003). Tags in this group
        ' mix upper and lower case.
        gMenuItem(1, lngTemp) = "201706002,1,1,jsj"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "201801003,1,1,PKLS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(门式)(&M)"
        gMenuItem(1, lngTemp) = "20042,1,1,MLMB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(临时支撑)(&M)"
        gMenuItem(1, lngTemp) = "LS003,1,1,WGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "箱型梁底模板支架计算(&B)"
        gMenuItem(1, lngTemp) = "S11301,1,1,XLZC"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "墙模板设计计算(&M)"
        gMenuItem(1, lngTemp) = "100180,1,1,QZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "10019,1,1,BGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(碗扣)(&M)"
        gMenuItem(1, lngTemp) = "201706003,1,1,jsj"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "14008,1,1,PKBS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(门式)(&M)"
        gMenuItem(1, lngTemp) = "20043,1,1,MBMB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(临时支撑)(&M)"
        gMenuItem(1, lngTemp) = "LS001,1,1,WBZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "中小断面柱模板计算(&M)"
        gMenuItem(1, lngTemp) = "100181,1,1,ZMM"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "大断面柱模板计算(&M)"
        gMenuItem(1, lngTemp) = "10016,1,1,ZK"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢木立柱计算(&W)"
        gMenuItem(1, lngTemp) = "20044,1,1,GMLZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "上海楼板模板支架计算(&M)"
        gMenuItem(1, lngTemp) = "SH001,1,1,SBZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "上海梁模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "SH003,1,1,SLZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "模板支架方案(&Z)"
        gMenuItem(1, lngTemp) = "A11021,1,1,MBFA"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "大模板方案设计(&M)"
        gMenuItem(1, lngTemp) = "A11606,1,1,BIGM"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "爬模施工方案设计(&M)"
        ' XTPT is also the tag of the cantilevered unloading-platform plan (A11204) in the
        ' scaffolding group, so one tag spans two groups.
        gMenuItem(1, lngTemp) = "A11605,1,1,XTPT"
		lngTemp = lngTemp + 1
		' The increment above makes lngT one past the last written column. With a start of 25, the
		' header is at 25, the 22 items fill 26 to 47, and lngT becomes 48.
		lngT = lngTemp
	End Sub
	''' <summary>
	''' Fills group 2 with a header and 16 items, 17 columns in all, and returns start + 17 in lngT.
	''' </summary>
	Private Sub SetTdMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
		gMenuItem(0, lngTemp) = "塔吊基础(&B)"
		gMenuItem(1, lngTemp) = "a,1,2,1"
		lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "天然基础计算(&S)"
        gMenuItem(1, lngTemp) = "10000,1,2,tsjc"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "矩形承台桩基础计算(&W)"
        gMenuItem(1, lngTemp) = "10001,1,2,zjc"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "三桩基础计算(&P)"
        gMenuItem(1, lngTemp) = "30201,1,2,szjc"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "单桩基础计算(&D)"
        gMenuItem(1, lngTemp) = "30202,1,2,dzjc"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "十字交叉梁基础(&N)"
        ' szjc is the tag of three items in this group (30201, 30206, 30203), which differ only in
        ' item code and caption.
        gMenuItem(1, lngTemp) = "30206,1,2,szjc"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "十字交叉梁桩式基础(&Z)"
        gMenuItem(1, lngTemp) = "30203,1,2,szjc"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "塔吊三附着计算(&C)"
        gMenuItem(1, lngTemp) = "10002,1,2,fzjs"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "塔吊四附着计算(&F)"
        gMenuItem(1, lngTemp) = "30204,1,2,sfz"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "移动导轨式塔吊验算(&Y)"
        gMenuItem(1, lngTemp) = "100030,1,2,wdx"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "边坡桩基倾覆计算(&J)"
        gMenuItem(1, lngTemp) = "100031,1,2,zjcw"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "格构柱稳定性计算(&J)"
        gMenuItem(1, lngTemp) = "100033,1,2,GGZ"
        lngTemp = lngTemp + 1
        ' The items from here to the end of the group use A-prefixed codes with upper-case tags.
        ' Most items above use numeric codes with lower-case tags.
        gMenuItem(0, lngTemp) = "天然基础(&S)"
        gMenuItem(1, lngTemp) = "A11502,1,2,TRJC"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "桩与十字梁基础(&J)"
        gMenuItem(1, lngTemp) = "A11503,1,2,SZL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "四桩与承台基础(&Z)"
        gMenuItem(1, lngTemp) = "A11504,1,2,SZCT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "三桩与承台基础(&T)"
        gMenuItem(1, lngTemp) = "A11505,1,2,AZCT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "单桩与承台基础(&D)"
        gMenuItem(1, lngTemp) = "A11506,1,2,DZCT"
		lngTemp = lngTemp + 1
		' With a start of 48, the header is at 48, the items fill 49 to 64, and lngT becomes 65.
		lngT = lngTemp
	End Sub
	'垂直运输系统
	Private Sub SetMenuEstablishment_2017(ByVal lngTemp As Long, ByRef lngT As Long)
		gMenuItem(0, lngTemp) = "垂直运输设施(&M)"
		' The group number here is 205, not the next small value after 2. The same 205 is repeated
		' in each item descriptor below.
		gMenuItem(1, lngTemp) = "a,1,205,1"
		lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "施工电梯计算(&M)"
        gMenuItem(1, lngTemp) = "201510101,1,205,SGDT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "格构式型钢井架(&J)"
        gMenuItem(1, lngTemp) = "20022,1,205,GGJJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "龙门式型钢架计算(&H)"
        gMenuItem(1, lngTemp) = "202108001,1,205,LMS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "龙门式型钢架方案(&Y)"
        ' A11401 with tag LMS also appears in the lifting group under group 3, and the two
        ' descriptors differ only in that third field. The calculation item above (202108001) uses
        ' the same tag LMS.
        gMenuItem(1, lngTemp) = "A11401,1,205,LMS"
		lngTemp = lngTemp + 1
		' lngT = start + 5, covering the header plus 4 items.
		lngT = lngTemp
	End Sub
	''' <summary>
	''' Fills group 3 with a header and 11 items, 12 columns in all, and returns start + 12 in lngT.
	''' </summary>
	Private Sub SetDzMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
		gMenuItem(0, lngTemp) = "结构吊装(&G)"
		gMenuItem(1, lngTemp) = "a,1,3,1"
		lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "吊绳计算(&Z)"
        gMenuItem(1, lngTemp) = "10090,1,3,DSJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "吊装工具计算(&G)"
        gMenuItem(1, lngTemp) = "10091,1,3,DGJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "滑车和滑车组计算(&H)"
        gMenuItem(1, lngTemp) = "10092,1,3,HCJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "卷扬机牵引力及锚固压重计算(&H)"
        gMenuItem(1, lngTemp) = "10093,1,3,JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "锚碇计算(&H)"
        gMenuItem(1, lngTemp) = "10094,1,3,MDJS"
        lngTemp = lngTemp + 1
        ' &H is the access key for four consecutive items, and &Q for the last two, so those keys
        ' alone do not select one item.
        gMenuItem(0, lngTemp) = "柱绑扎吊点位置计算(&H)"
        gMenuItem(1, lngTemp) = "10095,1,3,DDWZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "龙门式型钢架方案(&Y)"
        gMenuItem(1, lngTemp) = "A11401,1,3,LMS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "主索计算(&Z)"
        ' The last four items use S-prefixed codes, as do all items in the municipal group.
        gMenuItem(1, lngTemp) = "S10401,1,3,ZSJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "扣索计算(&K)"
        gMenuItem(1, lngTemp) = "S10402,1,3,KSJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "牵引索计算(&Q)"
        gMenuItem(1, lngTemp) = "S10403,1,3,QYJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "起重索计算(&Q)"
        gMenuItem(1, lngTemp) = "S10404,1,3,QZJS"
		lngTemp = lngTemp + 1
		' With a start of 65, the header is at 65, the items fill 66 to 76, and lngT becomes 77.
		lngT = lngTemp
	End Sub
	'大体积混凝土
	Private Sub SetConMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "混凝土(&G)"
        ' Header for group 4, with 0 in the fourth field instead of 1.
        gMenuItem(1, lngTemp) = "a,1,4,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "自约束裂缝控制计算(&C)"
        gMenuItem(1, lngTemp) = "100040,1,4,lfkz"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "外约束裂缝控制计算(&H)"
        gMenuItem(1, lngTemp) = "100042,1,4,jzh"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "温度控制计算(&T)"
        gMenuItem(1, lngTemp) = "10005,1,4,wdkz"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "伸缩缝间距(&S)"
        gMenuItem(1, lngTemp) = "10006,1,4,csf"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "结构位移值计算(&U)"
        gMenuItem(1, lngTemp) = "10007,1,4,jgwy"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "普通水泥混凝土配合比(&G)"
        gMenuItem(1, lngTemp) = "10008,1,4,pt"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "混凝土泵送(&B)"
        gMenuItem(1, lngTemp) = "10014,1,4,bs"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "投料量计算(&W)"
        gMenuItem(1, lngTemp) = "10015,1,4,tll"
		lngTemp = lngTemp + 1
		' lngT = start + 9, covering the header plus 8 items.
		lngT = lngTemp
	End Sub

    '市政
    Private Sub SetSZJSMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "市政(&L)"
        ' Header for group 23, with 0 in the fourth field.
        gMenuItem(1, lngTemp) = "a,1,23,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "常用爆破计算一类(&Y)"
        gMenuItem(1, lngTemp) = "S10701,1,23,BPJ1"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "常用爆破计算二类(&E)"
        gMenuItem(1, lngTemp) = "S10702,1,23,BPJ2"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "控制爆破计算(&K)"
        gMenuItem(1, lngTemp) = "S10703,1,23,KZBP"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "爆破安全计算(&A)"
        gMenuItem(1, lngTemp) = "S10704,1,23,BPAQ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "单壁板桩墙围堰计算(&B)"
        gMenuItem(1, lngTemp) = "S10101,1,23,DBWY"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "土和块石防水围堰计算(&B)"
        gMenuItem(1, lngTemp) = "S10104,1,23,TSWY"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "连环格仓式防水围堰计算(&B)"
        gMenuItem(1, lngTemp) = "S10105,1,23,GCWY"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁式桥型钢架立柱计算(&J)"
        gMenuItem(1, lngTemp) = "S10304,1,23,LXZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁式桥钢桁架立柱计算(&H)"
        gMenuItem(1, lngTemp) = "S10305,1,23,LHZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "顶管设计计算(&B)"
        gMenuItem(1, lngTemp) = "S11101,1,23,DGJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井垫木和砂垫层计算(&B)"
        gMenuItem(1, lngTemp) = "S11201,1,23,CJDM"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井下沉验算(&B)"
        gMenuItem(1, lngTemp) = "S11202,1,23,CJXC"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井井壁强度验算(&B)"
        gMenuItem(1, lngTemp) = "S11203,1,23,CJJB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井渗透水量计算(&B)"
        gMenuItem(1, lngTemp) = "S11204,1,23,CJST"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井下沉稳定性验算(&B)"
        ' CJXC is also the tag of the sinking check item S11202 above, so these two items differ
        ' only in code and caption.
        gMenuItem(1, lngTemp) = "S11205,1,23,CJXC"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井抗浮稳定性验算(&B)"
        gMenuItem(1, lngTemp) = "S11207,1,23,CJKF"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井地基承载力验算(&B)"
        gMenuItem(1, lngTemp) = "S11208,1,23,CJDJ"
        lngTemp = lngTemp + 1
        ' lngT = start + 18: the header plus 17 items, returned one past the last written column.
        lngT = lngTemp

    End Sub

#End Region


End Module
