' Fills the shared two-row table gMenuItem with menu captions and their descriptors, one block of
' consecutive columns per helper. Each helper starts writing at the column passed in lngTemp and
' hands a column position back through lngT, so a caller can pass that position on to the next
' helper and lay the blocks end to end. Row 0 of a column holds the caption, where & marks the
' access key. Row 1 holds a comma-joined descriptor of four fields. A block's first column has the
' id "a", and every column in a block carries the same third field.
Partial Module MdiMenu
    ''' <summary>
    ''' Writes a header and 26 items with third field 0 into columns lngTemp through lngTemp+26.
    ''' lngTemp is ByVal, so the increments below stay local and the caller sees only lngT.
    ''' gMenuItem must already have room for all 27 columns.
    ''' </summary>
    Private Sub SetMenuJSJ_2022(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "脚手架(&M)"
        ' VB's & turns the integers into text, so this descriptor is "a,1,0,1". Header descriptors
        ' end in 1 or 0, and item descriptors end in a text tag.
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 0 & "," & 1
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排钢管脚手架(扣件)(&M)"
        ' Gives "20023,1,0,KJS". The fields are the id, then 1, then the block's 0, then the tag.
        gMenuItem(1, lngTemp) = "20023," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排钢管脚手架(碗扣)(&M)"
        gMenuItem(1, lngTemp) = "201706001," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排钢管脚手架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "202108004," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地钢管脚手架(门式)(&M)"
        gMenuItem(1, lngTemp) = "20041," & 1 & "," & 0 & "," & "MLDJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "20024," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "202108005," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架带联梁(扣件)(&M)"
        gMenuItem(1, lngTemp) = "20025," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架带联梁(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "202108010," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑脚手架阳角型钢计算(&T)"
        gMenuItem(1, lngTemp) = "20034," & 1 & "," & 0 & "," & "YJXG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢管悬挑脚手架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "20030," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "多排悬挑脚手架主梁(&M)"
        gMenuItem(1, lngTemp) = "14002," & 1 & "," & 0 & "," & "ZJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂钢管脚手架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "20051," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂钢管脚手架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "202108006," & 1 & "," & 0 & "," & "PJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂钢管脚手架(门式)(&M)"
        ' The id 201801002 is also written by SetNewItem_2018, where it has third field 909 and a
        ' different tag.
        gMenuItem(1, lngTemp) = "201801002," & 1 & "," & 0 & "," & "MJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "附着式升降脚手架(爬架)(&M)"
        gMenuItem(1, lngTemp) = "14001," & 1 & "," & 0 & "," & "KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "高处作业吊篮(&M)"
        gMenuItem(1, lngTemp) = "14003," & 1 & "," & 0 & "," & "DLJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "木脚手架计算(&M)"
        gMenuItem(1, lngTemp) = "20031," & 1 & "," & 0 & "," & "MJSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式卸料平台(&M)"
        gMenuItem(1, lngTemp) = "20027," & 1 & "," & 0 & "," & "XLPT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式卸料平台(&M)"
        gMenuItem(1, lngTemp) = "20021," & 1 & "," & 0 & "," & "XLPT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "上海型钢悬挑脚手架计算(&S)"
        gMenuItem(1, lngTemp) = "SH004," & 1 & "," & 0 & "," & "XTJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "上海型钢悬挑脚手架带联梁计算(&D)"
        gMenuItem(1, lngTemp) = "SH005," & 1 & "," & 0 & "," & "XTLL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式脚手架方案(&M)"
        gMenuItem(1, lngTemp) = "A11202," & 1 & "," & 0 & "," & "LDSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式脚手架方案(&M)"
        gMenuItem(1, lngTemp) = "A11203," & 1 & "," & 0 & "," & "XTSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式带联梁脚手架方案(&M)"
        gMenuItem(1, lngTemp) = "A11205," & 1 & "," & 0 & "," & "XTLD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "碗扣式脚手架方案(&M)"
        gMenuItem(1, lngTemp) = "A11206," & 1 & "," & 0 & "," & "WKSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式卸料平台方案(&M)"
        gMenuItem(1, lngTemp) = "A11204," & 1 & "," & 0 & "," & "XTPT"
        ' No increment comes before this line, so lngT gets the index of the column just written
        ' (start+26), not the column after it. Every other helper hands back one past its last
        ' column.
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes the block with third field 1: a header and 32 items, 33 columns in all. For a start
    ''' of 40 it fills columns 40 to 72 and sets lngT to 73.
    ''' </summary>
    Private Sub SetMenuMB_2022(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "模板(&M)"
        ' Gives "a,1,1,1". This header uses the same third field, 1, as its items.
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 1 & "," & 1
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板木支撑计算(&M)"
        gMenuItem(1, lngTemp) = "10017," & 1 & "," & 1 & "," & "LZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁侧模板计算(&M)"
        gMenuItem(1, lngTemp) = "10034," & 1 & "," & 1 & "," & "DCZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "10021," & 1 & "," & 1 & "," & "LGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模架(扣件梁板立杆共用)(&G)"
        ' The id 202006004 appears again in SetNewItem_2020 under third field 2020. The same id
        ' can be written under more than one third field.
        gMenuItem(1, lngTemp) = "202006004," & 1 & "," & 1 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(轮扣)(&G)"
        gMenuItem(1, lngTemp) = "201901004," & 1 & "," & 1 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模架(轮扣梁板立杆共用)(&G)"
        gMenuItem(1, lngTemp) = "202006001," & 1 & "," & 1 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(碗扣)(&M)"
        ' The tag is lower-case "jsj" here and in the 碗扣 floor entry, while the other entries use
        ' "JSJ". The text is stored exactly as written.
        gMenuItem(1, lngTemp) = "201706002," & 1 & "," & 1 & "," & "jsj"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模架(碗扣梁板立杆共用)(&G)"
        gMenuItem(1, lngTemp) = "202006002," & 1 & "," & 1 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "202108008," & 1 & "," & 1 & "," & "PKLS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模架(盘扣梁板立杆共用)(&G)"
        gMenuItem(1, lngTemp) = "202108009," & 1 & "," & 1 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(门式)(&M)"
        gMenuItem(1, lngTemp) = "20042," & 1 & "," & 1 & "," & "MLMB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(临时支撑)(&M)"
        gMenuItem(1, lngTemp) = "LS003," & 1 & "," & 1 & "," & "WGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁底模板支架(铝模)(&G)"
        ' Both the beam and the floor 铝模 entries use the tag "LVMB" and differ only in id.
        gMenuItem(1, lngTemp) = "202107002," & 1 & "," & 1 & "," & "LVMB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "箱型梁底模板支架计算(&B)"
        gMenuItem(1, lngTemp) = "S11301," & 1 & "," & 1 & "," & "XLZC"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(扣件)(&M)"
        gMenuItem(1, lngTemp) = "10019," & 1 & "," & 1 & "," & "BGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(轮扣)(&M)"
        gMenuItem(1, lngTemp) = "201901003," & 1 & "," & 1 & "," & "LKSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(碗扣)(&M)"
        gMenuItem(1, lngTemp) = "201706003," & 1 & "," & 1 & "," & "jsj"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(盘扣)(&M)"
        gMenuItem(1, lngTemp) = "202108007," & 1 & "," & 1 & "," & "PKBS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(门式)(&M)"
        gMenuItem(1, lngTemp) = "20043," & 1 & "," & 1 & "," & "MBMB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(临时支撑)(&M)"
        gMenuItem(1, lngTemp) = "LS001," & 1 & "," & 1 & "," & "WBZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支架(铝模)(&G)"
        gMenuItem(1, lngTemp) = "202107001," & 1 & "," & 1 & "," & "LVMB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板回顶支撑计算(&G)"
        gMenuItem(1, lngTemp) = "202108003," & 1 & "," & 1 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "墙模板设计计算(&M)"
        ' Ids are free-form text of varying length, such as 100180 here next to 10016 below and
        ' the letter-prefixed SH and A ids.
        gMenuItem(1, lngTemp) = "100180," & 1 & "," & 1 & "," & "QZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "中小断面柱模板计算(&M)"
        gMenuItem(1, lngTemp) = "100181," & 1 & "," & 1 & "," & "ZMM"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "大断面柱模板计算(&M)"
        gMenuItem(1, lngTemp) = "10016," & 1 & "," & 1 & "," & "ZK"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "大断面柱模板计算(无对拉螺栓)(&M)"
        gMenuItem(1, lngTemp) = "100161," & 1 & "," & 1 & "," & "ZKN"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢木立柱计算(&W)"
        gMenuItem(1, lngTemp) = "20044," & 1 & "," & 1 & "," & "GMLZ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "上海楼板模板支架计算(&M)"
        gMenuItem(1, lngTemp) = "SH001," & 1 & "," & 1 & "," & "SBZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "上海梁模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "SH003," & 1 & "," & 1 & "," & "SLZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "模板支架方案(&Z)"
        gMenuItem(1, lngTemp) = "A11021," & 1 & "," & 1 & "," & "MBFA"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "大模板方案设计(&M)"
        gMenuItem(1, lngTemp) = "A11606," & 1 & "," & 1 & "," & "BIGM"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "爬模施工方案设计(&M)"
        gMenuItem(1, lngTemp) = "A11605," & 1 & "," & 1 & "," & "XTPT"
        lngTemp = lngTemp + 1
        ' The increment above leaves lngTemp one past the last column written, so lngT is
        ' start+33, the next free column.
        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes a two-column block under third field 12: the header and one item. lngT ends at
    ''' start+2.
    ''' </summary>
    Private Sub SetOBTERELMenu_2022(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "临电工程(&G)"
        ' This header's descriptor is "a,1,12,0", ending in 0 where the two blocks above end in 1.
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 12 & "," & 0
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "临时用电计算(&Z)"
        gMenuItem(1, lngTemp) = "202108011," & 1 & "," & 12 & "," & "DSJS"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes a two-column block under third field 13: the header and one item. The item uses the
    ''' same "DSJS" tag as the blocks before and after it, so items are told apart by id and third
    ''' field.
    ''' </summary>
    Private Sub SetJSJmodelMenu_2022(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "复杂结构(&G)"
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 13 & "," & 0
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "复杂脚手架计算(&Z)"
        gMenuItem(1, lngTemp) = "202108012," & 1 & "," & 13 & "," & "DSJS"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes the third-field-14 block: the header and one item, with lngT set to start+2.
    ''' </summary>
    Private Sub SetXiangtuMenu_2022(ByVal lngTemp As Long, ByRef lngT As Long)
        ' This header caption has no & marker, so it has no access key. Its item below has the
        ' same text plus "(&Z)".
        gMenuItem(0, lngTemp) = "节点详图"
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 14 & "," & 0
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "节点详图(&Z)"
        gMenuItem(1, lngTemp) = "202108013," & 1 & "," & 14 & "," & "DSJS"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes a seven-column block under third field 206: the header and six items, all tagged
    ''' "JSJ". The blank lines only group the scaffold entries, the beam entries and the floor
    ''' entry. Columns still follow one after another.
    ''' </summary>
    Private Sub SetBeiJingItem_2022(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "北京轮扣地标(&T)"
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 206 & "," & 0
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排落地脚手架(&G)"
        ' The ids 202111001 to 202111003 and 202111005 to 202111007 also appear in SetNewItem_2021
        ' under third field 2021. 202111004 appears only there.
        gMenuItem(1, lngTemp) = "202111001," & 1 & "," & 206 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排悬挑脚手架(&G)"
        gMenuItem(1, lngTemp) = "202111002," & 1 & "," & 206 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排悬挑脚手架带联梁(&G)"
        gMenuItem(1, lngTemp) = "202111003," & 1 & "," & 206 & "," & "JSJ"
        lngTemp = lngTemp + 1

        ' The ids do not follow the column order. 202111006 and 202111007 come before 202111005,
        ' so an entry's position cannot be worked out from its id.
        gMenuItem(0, lngTemp) = "梁模板支撑架(&G)"
        gMenuItem(1, lngTemp) = "202111006," & 1 & "," & 206 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板支撑架(梁板立柱共用)(&G)"
        gMenuItem(1, lngTemp) = "202111007," & 1 & "," & 206 & "," & "JSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "楼板模板支撑架(&G)"
        gMenuItem(1, lngTemp) = "202111005," & 1 & "," & 206 & "," & "JSJ"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes a four-column block under third field 909: the header and three items. The last two
    ''' items share the access key Q.
    ''' </summary>
    Private Sub SetNewItem_2018(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "测试项目(&T)"
        ' Gives "a,1,909,1". The header caption "测试项目(&T)" is the same text used by the 2019, 2020
        ' and 2021 blocks, which differ in their third field.
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 909 & "," & 1
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "盘扣式满堂钢管脚手架计算(&G)"
        gMenuItem(1, lngTemp) = "201801001," & 1 & "," & 909 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "门式满堂钢管脚手架计算(&Q)"
        gMenuItem(1, lngTemp) = "201801002," & 1 & "," & 909 & "," & "HNTQ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "盘扣梁支架2018测试(&Q)"
        gMenuItem(1, lngTemp) = "201801003," & 1 & "," & 909 & "," & "HNTQ"
        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes a three-column block under third field 2019: the header and two items. lngT is
    ''' assigned twice, and only the last value, start+3, reaches the caller.
    ''' </summary>
    Private Sub SetNewItem_2019(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "测试项目(&T)"
        ' Here the year-like 2019 is placed as the third field. The following blocks use 2020,
        ' 2021 and 2022 the same way.
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 2019 & "," & 1
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "轮扣式楼板支撑架计算(&G)"
        gMenuItem(1, lngTemp) = "201901003," & 1 & "," & 2019 & "," & "JSJ"
        lngTemp = lngTemp + 1
        lngT = lngTemp
        gMenuItem(0, lngTemp) = "轮扣式梁模板支撑架计算(&G)"
        gMenuItem(1, lngTemp) = "201901004," & 1 & "," & 2019 & "," & "JSJ"
        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes a six-column block under third field 2020: the header and five items. The last item's
    ''' id, GZ0601, has a different form from the numeric ids before it.
    ''' </summary>
    Private Sub SetNewItem_2020(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "测试项目(&T)"
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 2020 & "," & 1
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "轮扣式梁模板支撑架计算(梁板立杆共用)(&G)"
        ' Matches the id that SetMenuMB_2022 writes for its 轮扣 shared-pole beam entry, but with
        ' third field 2020 in place of 1.
        gMenuItem(1, lngTemp) = "202006001," & 1 & "," & 2020 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "碗扣式梁模板支撑架计算(梁板立杆共用)(&G)"
        gMenuItem(1, lngTemp) = "202006002," & 1 & "," & 2020 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "盘扣式梁模板支撑架计算(梁板立杆共用)(&G)"
        gMenuItem(1, lngTemp) = "202006003," & 1 & "," & 2020 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "扣件式梁模板支撑架计算(梁板立杆共用)(&G)"
        gMenuItem(1, lngTemp) = "202006004," & 1 & "," & 2020 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "单项测试(&G)"
        gMenuItem(1, lngTemp) = "GZ0601," & 1 & "," & 2020 & "," & "JSJ"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes an eight-column block under third field 2021: the header and seven items. lngT is set
    ''' to start+8.
    ''' </summary>
    Private Sub SetNewItem_2021(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "测试项目(&T)"
        ' This header ends in 0, unlike the 1 used by the 2018, 2019 and 2020 test headers.
        gMenuItem(1, lngTemp) = "a," & 1 & "," & 2021 & "," & 0
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "双排落地脚手架(轮扣BJ)(&G)"
        gMenuItem(1, lngTemp) = "202111001," & 1 & "," & 2021 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排悬挑脚手架(轮扣BJ)(&G)"
        gMenuItem(1, lngTemp) = "202111002," & 1 & "," & 2021 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "双排悬挑脚手架带联梁(轮扣BJ)(&G)"
        gMenuItem(1, lngTemp) = "202111003," & 1 & "," & 2021 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂脚手架(轮扣BJ)(&G)"
        gMenuItem(1, lngTemp) = "202111004," & 1 & "," & 2021 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "楼板模板支撑架(轮扣BJ)(&G)"
        gMenuItem(1, lngTemp) = "202111005," & 1 & "," & 2021 & "," & "JSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "梁模板支撑架(轮扣BJ)(&G)"
        gMenuItem(1, lngTemp) = "202111006," & 1 & "," & 2021 & "," & "JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板支撑架(轮扣BJ梁板立柱共用)(&G)"
        gMenuItem(1, lngTemp) = "202111007," & 1 & "," & 2021 & "," & "JSJ"
        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes a single item and no "a" header column, so the 2022 third field has no header of its
    ''' own here. For a start of 5 it fills column 5 and sets lngT to 6.
    ''' </summary>
    Private Sub SetNewItem_MenuTest(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "楼板模板支撑架计算(铝模)(&G)"
        ' Gives "202107001,1,2022,JSJ". The same id is written by SetMenuMB_2022 with third field
        ' 1 and tag "LVMB".
        gMenuItem(1, lngTemp) = "202107001," & 1 & "," & 2022 & "," & "JSJ"
        lngTemp = lngTemp + 1


        lngT = lngTemp
    End Sub
End Module
