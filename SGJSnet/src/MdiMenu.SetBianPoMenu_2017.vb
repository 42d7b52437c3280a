' Fills consecutive columns of the shared two-row table gMenuItem with menu entries, one group of
' related items per procedure. Row 0 holds the caption text with an ampersand access key, and row
' 1 holds a four-field comma-separated descriptor. Each procedure writes its first entry at the
' index passed in as lngTemp, steps the index by one per entry, and returns the next free index
' through lngT. A caller can therefore chain the procedures by passing each returned lngT as the
' next procedure's start index, with no gaps or overlaps.
Imports DevExpress.XtraBars

Partial Module MdiMenu

#Region "公共施工工艺与技术编制(2017)"

    '边坡工程施工技术与编制
    Private Sub SetBianPoMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        ' A group opens with a header row whose descriptor starts with "a"; its third field is the
        ' group number, here 27. Every item in the group below repeats that number. The header
        ' writes at the incoming start index, so an entry placed ahead of it would shift every
        ' later index by one.
        gMenuItem(0, lngTemp) = "边坡降排水(&L)" : gMenuItem(1, lngTemp) = "a,1,27,1" : lngTemp += 1
        ' Item descriptors are an identifier, the literal 1, the group number, and a short code.
        ' The identifier is the only field that differs between the two stability entries.
        gMenuItem(0, lngTemp) = "平面滑动法边坡稳定性计算(&P)" : gMenuItem(1, lngTemp) = "S10601,1,27,PHBP" : lngTemp += 1
        gMenuItem(0, lngTemp) = "折线滑动法边坡稳定性计算(&Z)" : gMenuItem(1, lngTemp) = "S10603,1,27,ZHBP" : lngTemp += 1
        gMenuItem(0, lngTemp) = "预应力锚杆设计计算(&Y)" : gMenuItem(1, lngTemp) = "S10604,1,27,YMBP" : lngTemp += 1
        gMenuItem(0, lngTemp) = "岩石锚喷支护设计计算(&P)" : gMenuItem(1, lngTemp) = "S10605,1,27,MZBP" : lngTemp += 1

        ' Plain numeric identifiers and letter-prefixed identifiers share one group. They are
        ' stored as text, so their format has no effect on placement.
        gMenuItem(0, lngTemp) = "基坑涌水量计算(&Y)" : gMenuItem(1, lngTemp) = "10022,1,27,YSL" : lngTemp += 1
        gMenuItem(0, lngTemp) = "降水井数量计算(&J)" : gMenuItem(1, lngTemp) = "10023,1,27,JSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "过滤器长度计算(&G)" : gMenuItem(1, lngTemp) = "10024,1,27,GLQ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "水位降深计算(&S)" : gMenuItem(1, lngTemp) = "10025,1,27,GLQ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "轻型井点降水(&J)" : gMenuItem(1, lngTemp) = "A11306,1,27,qxjs" : lngTemp += 1

        ' These settlement entries remain in group 27 because the third field still carries 27. A
        ' blank line in the source changes nothing in the table.
        gMenuItem(0, lngTemp) = "天然基础沉降计算(&T)" : gMenuItem(1, lngTemp) = "S10501,1,27,TJCJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "桩基础沉降计算(&Z)" : gMenuItem(1, lngTemp) = "S10502,1,27,ZJCJ" : lngTemp += 1

        ' lngTemp is ByVal, so the caller's own variable is never advanced; this assignment is the
        ' only way the end position gets back. For example, a start of 40 fills indexes 40 to 51
        ' with twelve entries and returns 52. lngT is written only after the last entry, so a
        ' failure part-way leaves it unchanged.
        lngT = lngTemp
    End Sub

    '临时设施编制
    Private Sub SetTmpMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Header for group 7, followed by six items. Starting at 40, this writes 40 to 46 and
        ' returns 47.
        gMenuItem(0, lngTemp) = "临时设施(&L)" : gMenuItem(1, lngTemp) = "a,1,7,0" : lngTemp += 1
        gMenuItem(0, lngTemp) = "工地临时供水计算(&S)" : gMenuItem(1, lngTemp) = "10027,1,7,LSGS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "供水管径计算(&G)" : gMenuItem(1, lngTemp) = "10061,1,7,GJJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "工地材料储备计算(&C)" : gMenuItem(1, lngTemp) = "10062,1,7,CBL" : lngTemp += 1
        gMenuItem(0, lngTemp) = "工地临时供热计算(&R)" : gMenuItem(1, lngTemp) = "10063,1,7,GSL" : lngTemp += 1

        ' The tunnel entries still carry group 7, so they belong to this group and not to a
        ' separate one.
        gMenuItem(0, lngTemp) = "隧道供风供水计算(&F)" : gMenuItem(1, lngTemp) = "S10801,1,7,GFJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "隧道供电照明计算(&D)" : gMenuItem(1, lngTemp) = "S10802,1,7,ZMJS" : lngTemp += 1
        lngT = lngTemp
    End Sub

    '钢支结构、吊篮
    Private Sub SetOthersMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        ' This procedure emits two groups back to back, each with its own header. Group 217 comes
        ' first, with two items.
        gMenuItem(0, lngTemp) = "钢结构(&L)" : gMenuItem(1, lngTemp) = "a,1,217,0" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢结构强度和稳定性计算(&J)" : gMenuItem(1, lngTemp) = "10032,1,217,GJGW" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢结构连接计算(&L)" : gMenuItem(1, lngTemp) = "10031,1,217,GJGL" : lngTemp += 1

        ' A second header begins group 19 at the next index. The items that follow carry 19, not
        ' 217. Seven entries are written in total, so a start of 40 returns 47.
        gMenuItem(0, lngTemp) = "其他类(&L)" : gMenuItem(1, lngTemp) = "a,1,19,0" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢筋支架计算(&Z)" : gMenuItem(1, lngTemp) = "10028,1,19,GJZJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "混凝土受冲切承载力计算(&C)" : gMenuItem(1, lngTemp) = "10043,1,19,CQJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "混凝土局部受压计算(&B)" : gMenuItem(1, lngTemp) = "10042,1,19,JBSY" : lngTemp += 1
        lngT = lngTemp
    End Sub

    '常用数据附件
    Private Sub SetScheduleMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Header for group 9, followed by eleven reference-table items. That makes twelve entries,
        ' so a start of 40 returns 52.
        gMenuItem(0, lngTemp) = "附录(&F)" : gMenuItem(1, lngTemp) = "a,1,9,0" : lngTemp += 1
        gMenuItem(0, lngTemp) = "热轧普通槽钢(&C)" : gMenuItem(1, lngTemp) = "10029,1,9,PTCG" : lngTemp += 1
        gMenuItem(0, lngTemp) = "热轧普通工字钢(&G)" : gMenuItem(1, lngTemp) = "10030,1,9,PTGG" : lngTemp += 1
        gMenuItem(0, lngTemp) = "热轧等边角钢(&J)" : gMenuItem(1, lngTemp) = "10033,1,9,DBJG" : lngTemp += 1
        gMenuItem(0, lngTemp) = "螺栓有效面积(&M)" : gMenuItem(1, lngTemp) = "10041,1,9,LSMJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢丝绳参数表(&S)" : gMenuItem(1, lngTemp) = "10035,1,9,GSS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "混凝土结构计算参数表(&H)" : gMenuItem(1, lngTemp) = "10036,1,9,HLT" : lngTemp += 1
        gMenuItem(0, lngTemp) = "木结构计算参数表(&W)" : gMenuItem(1, lngTemp) = "10037,1,9,MJG" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢结构计算参数表(&N)" : gMenuItem(1, lngTemp) = "10038,1,9,GJG" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢管截面特征(&N)" : gMenuItem(1, lngTemp) = "10040,1,9,GGJM" : lngTemp += 1

        ' The two scaffold entries still use group 9 and continue the run of indexes directly
        ' after the steel-tube entry.
        gMenuItem(0, lngTemp) = "扣件式钢管脚手架构造要求一(&M)" : gMenuItem(1, lngTemp) = "20028,1,9,GZYQ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "扣件式钢管脚手架构造要求二(&M)" : gMenuItem(1, lngTemp) = "20029,1,9,GZYK" : lngTemp += 1
        lngT = lngTemp
    End Sub

    '基坑施工方案
    Private Sub SetFoundationMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        ' The second field of this header is 2, while most headers in this module use 1. The
        ' technology header below uses 2 as well. The five items use 1 and group 10.
        gMenuItem(0, lngTemp) = "基坑施工方案(&T)" : gMenuItem(1, lngTemp) = "a,2,10,1" : lngTemp += 1
        gMenuItem(0, lngTemp) = "地下连续墙(&L)" : gMenuItem(1, lngTemp) = "A11101,1,10,LXQ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "土钉墙方案(&T)" : gMenuItem(1, lngTemp) = "A11103,1,10,TDQ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢板桩方案(&G)" : gMenuItem(1, lngTemp) = "A11107,1,10,GBZ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢支撑安装施工方案(&G)" : gMenuItem(1, lngTemp) = "A11108,1,10,GZC" : lngTemp += 1
        gMenuItem(0, lngTemp) = "土层锚杆施工方案(&Y)" : gMenuItem(1, lngTemp) = "A11109,1,10,YYL" : lngTemp += 1
        lngT = lngTemp
    End Sub

    '施工工艺编制
    Private Sub SetTechnologyMenu_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Header for group 11 with three items. A start of 40 fills 40 to 43 and returns 44.
        gMenuItem(0, lngTemp) = "施工工艺演示(&T)" : gMenuItem(1, lngTemp) = "a,2,11,1" : lngTemp += 1
        gMenuItem(0, lngTemp) = "落地架施工(&G)" : gMenuItem(1, lngTemp) = "A11701,1,11,JSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "混凝土墙施工(&Q)" : gMenuItem(1, lngTemp) = "A11702,1,11,HNTQ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "混凝土柱施工(&Z)" : gMenuItem(1, lngTemp) = "A11703,1,11,HNTZ" : lngTemp += 1

        lngT = lngTemp
    End Sub

#End Region

#Region "模板(2020)"
    ''' <summary>
    ''' Writes the formwork group of thirty entries: one header with group 1, followed by
    ''' twenty-nine items that all carry group 1. The Chinese sub-comments only separate beam, wall,
    ''' slab and column blocks in the source; the table stays one flat run. For example, a start of
    ''' 100 fills 100 to 129 and returns 130.
    ''' </summary>
    Private Sub SetMenuMB_2020(ByVal lngTemp As Long, ByRef lngT As Long)
        '梁模板
        gMenuItem(0, lngTemp) = "模板(&M)" : gMenuItem(1, lngTemp) = "a,1,1,1" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁模板木支撑计算(&M)" : gMenuItem(1, lngTemp) = "10017,1,1,LZ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁侧模板计算(&M)" : gMenuItem(1, lngTemp) = "10034,1,1,DCZ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模板支架(扣件)(&M)" : gMenuItem(1, lngTemp) = "10021,1,1,LGZJ" : lngTemp += 1
        ' Nine-digit identifiers sit next to five-digit ones in the same field. Being text, they
        ' need no particular width.
        gMenuItem(0, lngTemp) = "梁底模架(扣件梁板立杆共用)(&G)" : gMenuItem(1, lngTemp) = "202006004,1,1,JSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模板支架(轮扣)(&G)" : gMenuItem(1, lngTemp) = "201901004,1,1,JSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模架(轮扣梁板立杆共用)(&G)" : gMenuItem(1, lngTemp) = "202006001,1,1,JSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模板支架(碗扣)(&M)" : gMenuItem(1, lngTemp) = "201706002,1,1,jsj" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模架(碗扣梁板立杆共用)(&G)" : gMenuItem(1, lngTemp) = "202006002,1,1,JSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模板支架(盘扣)(&M)" : gMenuItem(1, lngTemp) = "201801003,1,1,PKLS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模架(盘扣梁板立杆共用)(&G)" : gMenuItem(1, lngTemp) = "202006003,1,1,JSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模板支架(门式)(&M)" : gMenuItem(1, lngTemp) = "20042,1,1,MLMB" : lngTemp += 1
        gMenuItem(0, lngTemp) = "梁底模板支架(临时支撑)(&M)" : gMenuItem(1, lngTemp) = "LS003,1,1,WGZJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "箱型梁底模板支架计算(&B)" : gMenuItem(1, lngTemp) = "S11301,1,1,XLZC" : lngTemp += 1

        '墙模板方案
        gMenuItem(0, lngTemp) = "墙模板设计计算(&M)" : gMenuItem(1, lngTemp) = "100180,1,1,QZ" : lngTemp += 1

        '楼板模板
        gMenuItem(0, lngTemp) = "楼板模板支架(扣件)(&M)" : gMenuItem(1, lngTemp) = "10019,1,1,BGZJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "楼板模板支架(轮扣)(&M)" : gMenuItem(1, lngTemp) = "201901003,1,1,LKSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "楼板模板支架(碗扣)(&M)" : gMenuItem(1, lngTemp) = "201706003,1,1,jsj" : lngTemp += 1
        gMenuItem(0, lngTemp) = "楼板模板支架(盘扣)(&M)" : gMenuItem(1, lngTemp) = "14008,1,1,PKBS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "楼板模板支架(门式)(&M)" : gMenuItem(1, lngTemp) = "20043,1,1,MBMB" : lngTemp += 1
        gMenuItem(0, lngTemp) = "楼板模板支架(临时支撑)(&M)" : gMenuItem(1, lngTemp) = "LS001,1,1,WBZJ" : lngTemp += 1

        '柱模板方案
        gMenuItem(0, lngTemp) = "中小断面柱模板计算(&M)" : gMenuItem(1, lngTemp) = "100181,1,1,ZMM" : lngTemp += 1
        gMenuItem(0, lngTemp) = "大断面柱模板计算(&M)" : gMenuItem(1, lngTemp) = "10016,1,1,ZK" : lngTemp += 1
        gMenuItem(0, lngTemp) = "大断面柱模板计算(无对拉螺栓)(&M)" : gMenuItem(1, lngTemp) = "100161,1,1,ZKN" : lngTemp += 1
        gMenuItem(0, lngTemp) = "钢木立柱计算(&W)" : gMenuItem(1, lngTemp) = "20044,1,1,GMLZ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "上海楼板模板支架计算(&M)" : gMenuItem(1, lngTemp) = "SH001,1,1,SBZJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "上海梁模板支架计算(&J)" : gMenuItem(1, lngTemp) = "SH003,1,1,SLZJ" : lngTemp += 1

        ' The scheme entries at the end still carry group 1, so they append to the same formwork
        ' group rather than starting a new one.
        gMenuItem(0, lngTemp) = "模板支架方案(&Z)" : gMenuItem(1, lngTemp) = "A11021,1,1,MBFA" : lngTemp += 1
        gMenuItem(0, lngTemp) = "大模板方案设计(&M)" : gMenuItem(1, lngTemp) = "A11606,1,1,BIGM" : lngTemp += 1
        gMenuItem(0, lngTemp) = "爬模施工方案设计(&M)" : gMenuItem(1, lngTemp) = "A11605,1,1,XTPT" : lngTemp += 1
        lngT = lngTemp
    End Sub

#End Region

#Region "吊装(2022)"
    ''' <summary>
    ''' Writes the lifting group: one header with group 3 and ten items. A start of 40 fills 40 to
    ''' 50 and returns 51.
    ''' </summary>
    Private Sub SetDzMenu_2022(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "结构吊装(&G)" : gMenuItem(1, lngTemp) = "a,1,3,0" : lngTemp += 1
        gMenuItem(0, lngTemp) = "吊绳计算(&Z)" : gMenuItem(1, lngTemp) = "10090,1,3,DSJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "吊装工具计算(&G)" : gMenuItem(1, lngTemp) = "10091,1,3,DGJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "滑车和滑车组计算(&H)" : gMenuItem(1, lngTemp) = "10092,1,3,HCJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "卷扬机牵引力及锚固压重计算(&H)" : gMenuItem(1, lngTemp) = "10093,1,3,JSJ" : lngTemp += 1
        gMenuItem(0, lngTemp) = "锚碇计算(&H)" : gMenuItem(1, lngTemp) = "10094,1,3,MDJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "柱绑扎吊点位置计算(&H)" : gMenuItem(1, lngTemp) = "10095,1,3,DDWZ" : lngTemp += 1
        ' The cable entries use S-prefixed identifiers but keep group 3, so they stay within this
        ' group's contiguous range.
        gMenuItem(0, lngTemp) = "主索计算(&Z)" : gMenuItem(1, lngTemp) = "S10401,1,3,ZSJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "扣索计算(&K)" : gMenuItem(1, lngTemp) = "S10402,1,3,KSJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "牵引索计算(&Q)" : gMenuItem(1, lngTemp) = "S10403,1,3,QYJS" : lngTemp += 1
        gMenuItem(0, lngTemp) = "起重索计算(&Q)" : gMenuItem(1, lngTemp) = "S10404,1,3,QZJS" : lngTemp += 1

        ' Returns the index after the eleventh entry, which is where the next chained procedure
        ' should begin.
        lngT = lngTemp
    End Sub

#End Region

End Module
