' Fills the shared two-row table gMenuItem with menu entries, one block per Sub. Row 0 of each
' column holds a caption, in which the letter after & is the access key, and row 1 holds a
' comma-separated code string. Each block opens with a heading column whose code starts with "a",
' followed by item columns whose first field is a distinct identifier and whose third field
' repeats the heading's third field. Every Sub takes the first free column by value, writes
' consecutive columns and passes the next free column back through lngT, so calls can be chained
' by feeding one Sub's lngT into the next.
Partial Module MdiMenu

    ''' <summary>
    ''' Writes 18 columns, the heading plus 17 items: started at column 0, it fills columns 0 to 17
    ''' and sets lngT to 18. lngTemp is ByVal, so the caller's variable stays unchanged and lngT is
    ''' the only way to learn where the block ended. gMenuItem must already be sized for every
    ''' column the chained calls write, because an index beyond its upper bound raises an exception
    ''' at run time.
    ''' </summary>
    Private Sub SetMBMenu(ByVal lngTemp As Long, ByRef lngT As Long)

        '////////////////模板计算//////////////////////

        gMenuItem(0, lngTemp) = "模板(&M)"
        ' Heading codes put "a" where items put an identifier, and the middle 1 here is the third
        ' field that every item below repeats.
        gMenuItem(1, lngTemp) = "a,1,1,1"

        ' Each entry advances the index before it writes, so the heading keeps the starting column
        ' and each item lands one column after the previous one; dropping an increment would
        ' overwrite the entry just written.
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "中小断面柱模板计算(&D)"
        ' The first field of an item code is its identifier. It is numeric in this row, while
        ' other rows use A or S prefixes.
        gMenuItem(1, lngTemp) = "100181,1,1,ZMM"


        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "大断面柱模板计算(&Z)"
        gMenuItem(1, lngTemp) = "10016,1,1,ZK"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "墙模板计算(&Q)"
        gMenuItem(1, lngTemp) = "100180,1,1,QZ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板计算(&L)"
        gMenuItem(1, lngTemp) = "10017,1,1,LZ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "大梁侧模板计算(&W)"
        gMenuItem(1, lngTemp) = "10034,1,1,DCZ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "10021,1,1,LGZJ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式楼板模板支架计算(&B)"
        gMenuItem(1, lngTemp) = "10020,1,1,BGZJ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂楼板模板支架计算(&M)"
        gMenuItem(1, lngTemp) = "10019,1,1,MBZJ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "门式梁模板支架计算(&S)"
        gMenuItem(1, lngTemp) = "20042,1,1,MLMB"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "门式板模板支架计算(&W)"
        gMenuItem(1, lngTemp) = "20043,1,1,MBMB"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "混凝土受冲切承载力计算(&C)"
        gMenuItem(1, lngTemp) = "10043,1,1,CQJS"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "混凝土局部受压计算(&B)"
        gMenuItem(1, lngTemp) = "10042,1,1,JBSY"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢木立柱计算(&W)"
        gMenuItem(1, lngTemp) = "20044,1,1,GMLZ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "爬模螺栓孔壁承压计算(&W)"
        ' Unlike its neighbours, this item has 0 rather than 1 in its second field.
        gMenuItem(1, lngTemp) = "20045,0,1,PMKB"

        '方案设计
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "模板支架方案(&Z)"
        ' From here the identifiers carry an A prefix instead of being purely numeric, but these
        ' rows stay in the same block with third field 1, under no new heading.
        gMenuItem(1, lngTemp) = "A11021,1,1,MBFA"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "大模板方案设计(&M)"
        gMenuItem(1, lngTemp) = "A11606,1,1,BIGM"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "爬模施工方案设计(&M)"
        gMenuItem(1, lngTemp) = "A11605,1,1,XTPT"

        lngTemp = lngTemp + 1
        ' The final increment leaves lngT one past the last written column rather than on it, so
        ' the next Sub can start there without overlapping.
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes 17 columns, the heading plus 16 items; chained after SetMBMenu from column 0, it
    ''' starts at 18 and returns lngT = 35.
    ''' </summary>
    Private Sub SetTdMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '////////////////塔吊计算//////////////////////
        '塔吊基础////////////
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
        ' The fourth field is not unique: szjc appears on three rows of this block, while the
        ' first field differs on each of them.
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
        gMenuItem(0, lngTemp) = "塔吊稳定性验算(&Y)"
        gMenuItem(1, lngTemp) = "100030,1,2,wdx"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "边坡桩基倾覆计算(&J)"
        gMenuItem(1, lngTemp) = "100031,1,2,zjcw"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "格构柱稳定性计算(&J)"
        gMenuItem(1, lngTemp) = "100033,1,2,GGZ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "天然基础(&S)"
        ' The last five rows switch to A-prefixed identifiers yet keep third field 2, so they
        ' belong to the same block as the numeric items above.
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
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes 8 columns, the heading and seven items, all with third field 3; started at 35, it
    ''' returns lngT = 43.
    ''' </summary>
    Private Sub SetDzMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '////////////////吊装计算//////////////////////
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
        gMenuItem(0, lngTemp) = "柱绑扎吊点位置计算(&H)"
        gMenuItem(1, lngTemp) = "10095,1,3,DDWZ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "龙门式型钢架方案(&Y)"
        gMenuItem(1, lngTemp) = "A11401,1,3,LMS"

        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes two columns, so lngT comes back as the start plus 2.
    ''' </summary>
    Private Sub SetXBeamMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "异型梁(&Y)"
        ' The heading's fourth field is 0 here, where the SetMBMenu and SetTdMenu headings use 1.
        gMenuItem(1, lngTemp) = "a,1,22,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "箱型梁及支撑计算(&B)"
        gMenuItem(1, lngTemp) = "S11301,1,22,XLZC"
        ' This increment belongs to no new entry; it only moves the index to the next free column
        ' before the index is copied to lngT.
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes eight columns, the heading plus seven items with third field 4; started at column 10,
    ''' it fills 10 to 17 and returns 18.
    ''' </summary>
    Private Sub SetBigConMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '////////////////大体积混凝土//////////////////////
        gMenuItem(0, lngTemp) = "大体积混凝土(&G)"
        gMenuItem(1, lngTemp) = "a,1,4,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "自约束裂缝控制计算(&C)"
        gMenuItem(1, lngTemp) = "100040,1,4,lfkz"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "浇筑前裂缝控制计算(&Q)"
        gMenuItem(1, lngTemp) = "100041,1,4,jzq"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "浇筑后裂缝控制计算(&H)"
        gMenuItem(1, lngTemp) = "100042,1,4,jzh"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "裂缝控制方法(&M)"
        gMenuItem(1, lngTemp) = "100043,1,4,lff"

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

        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes four columns, the heading and three items with third field 5, so a start of 0 returns
    ''' lngT = 4.
    ''' </summary>
    Private Sub SetConMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '////////////////混凝土计算//////////////////////
        gMenuItem(0, lngTemp) = "混凝土(&C)"
        gMenuItem(1, lngTemp) = "a,1,5,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "普通水泥混凝土配合比(&G)"
        gMenuItem(1, lngTemp) = "10008,1,5,pt"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "混凝土泵送(&B)"
        gMenuItem(1, lngTemp) = "10014,1,5,bs"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "投料量计算(&W)"
        gMenuItem(1, lngTemp) = "10015,1,5,tll"

        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes five columns with third field 28. Third fields do not follow column order across
    ''' blocks: this block uses 28 and the slope block uses 27.
    ''' </summary>
    Private Sub SetBaoPoMenu(ByVal lngTemp As Long, ByRef lngT As Long)

        gMenuItem(0, lngTemp) = "爆破(&B)"
        gMenuItem(1, lngTemp) = "a,1,28,0"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "常用爆破计算一(&Y)"
        gMenuItem(1, lngTemp) = "S10701,1,28,BPJ1"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "常用爆破计算二(&E)"
        gMenuItem(1, lngTemp) = "S10702,1,28,BPJ2"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "控制爆破计算(&K)"
        gMenuItem(1, lngTemp) = "S10703,1,28,KZBP"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "爆破安全计算(&A)"
        gMenuItem(1, lngTemp) = "S10704,1,28,BPAQ"

        lngTemp = lngTemp + 1
        lngT = lngTemp

    End Sub

    ''' <summary>
    ''' Writes five columns with third field 27, and every item identifier here starts with S106.
    ''' </summary>
    Private Sub SetBianPoMenu(ByVal lngTemp As Long, ByRef lngT As Long)

        gMenuItem(0, lngTemp) = "边坡(&L)"
        gMenuItem(1, lngTemp) = "a,1,27,0"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "平面滑动法边坡稳定性计算(&P)"
        gMenuItem(1, lngTemp) = "S10601,1,27,PHBP"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "折线滑动法边坡稳定性计算(&Z)"
        gMenuItem(1, lngTemp) = "S10603,1,27,ZHBP"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "预应力锚杆设计计算(&Y)"
        gMenuItem(1, lngTemp) = "S10604,1,27,YMBP"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "岩石锚喷支护设计计算(&P)"
        gMenuItem(1, lngTemp) = "S10605,1,27,MZBP"

        lngTemp = lngTemp + 1
        lngT = lngTemp


    End Sub

    ''' <summary>
    ''' Writes six columns with third field 6; as in SetMBMenu and SetTdMenu, the heading's fourth
    ''' field is 1.
    ''' </summary>
    Private Sub SetWaterMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '////////////////降排水计算//////////////////////
        gMenuItem(0, lngTemp) = "降排水(&P)"
        gMenuItem(1, lngTemp) = "a,1,6,1"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "基坑涌水量计算(&Y)"
        gMenuItem(1, lngTemp) = "10022,1,6,YSL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "降水井数量计算(&J)"
        gMenuItem(1, lngTemp) = "10023,1,6,JSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "过滤器长度计算(&G)"
        gMenuItem(1, lngTemp) = "10024,1,6,GLQ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "水位降深计算(&S)"
        ' This row reuses GLQ, the fourth field of the row above, while the identifiers 10024 and
        ' 10025 still keep the two rows distinct.
        gMenuItem(1, lngTemp) = "10025,1,6,GLQ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "轻型井点降水(&J)"
        gMenuItem(1, lngTemp) = "A11306,1,6,qxjs"
        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes seven columns with third field 7; the first four items use numeric identifiers and
    ''' the last two use S-prefixed ones.
    ''' </summary>
    Private Sub SetTmpMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '/////////////////临时设施计算///////////////////////
        gMenuItem(0, lngTemp) = "临时设施(&L)"
        gMenuItem(1, lngTemp) = "a,1,7,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "工地临时供水计算(&S)"
        gMenuItem(1, lngTemp) = "10027,1,7,LSGS"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "供水管径计算(&G)"
        gMenuItem(1, lngTemp) = "10061,1,7,GJJS"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "工地材料储备计算(&C)"
        gMenuItem(1, lngTemp) = "10062,1,7,CBL"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "工地临时供热计算(&R)"
        gMenuItem(1, lngTemp) = "10063,1,7,GSL"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "隧道供风供水计算(&F)"
        gMenuItem(1, lngTemp) = "S10801,1,7,GFJS"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "隧道供电照明计算(&D)"
        gMenuItem(1, lngTemp) = "S10802,1,7,ZMJS"

        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' The heading and its single item share the same caption text and differ only in the access
    ''' key letter, G versus Z.
    ''' </summary>
    Private Sub SetSteelFrameMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '/////////////////钢筋支架计算///////////////////////
        gMenuItem(0, lngTemp) = "钢筋支架计算(&G)"
        gMenuItem(1, lngTemp) = "a,1,8,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢筋支架计算(&Z)"
        gMenuItem(1, lngTemp) = "10028,1,8,GJZJ"

        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes twelve columns, the heading plus eleven items with third field 9. Identifiers are not
    ''' in ascending order (10032 comes before 10031 and 10029), so column order does not follow
    ''' identifier order.
    ''' </summary>
    Private Sub SetScheduleMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '/////////////////常用数据表///////////////////////
        gMenuItem(0, lngTemp) = "附录(&F)"
        gMenuItem(1, lngTemp) = "a,1,9,0"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢结构强度和稳定性计算(&J)"
        gMenuItem(1, lngTemp) = "10032,1,9,GJGW"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢结构连接计算(&L)"
        gMenuItem(1, lngTemp) = "10031,1,9,GJGL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "热轧普通槽钢(&C)"
        gMenuItem(1, lngTemp) = "10029,1,9,PTCG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "热轧普通工字钢(&G)"
        gMenuItem(1, lngTemp) = "10030,1,9,PTGG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "热轧等边角钢(&J)"
        gMenuItem(1, lngTemp) = "10033,1,9,DBJG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "螺栓有效面积(&M)"
        gMenuItem(1, lngTemp) = "10041,1,9,LSMJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢丝绳参数表(&S)"
        gMenuItem(1, lngTemp) = "10035,1,9,GSS"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "混凝土结构计算参数表(&H)"
        gMenuItem(1, lngTemp) = "10036,1,9,HLT"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "木结构计算参数表(&W)"
        gMenuItem(1, lngTemp) = "10037,1,9,MJG"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢结构计算参数表(&N)"
        gMenuItem(1, lngTemp) = "10038,1,9,GJG"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢管截面特征(&N)"
        gMenuItem(1, lngTemp) = "10040,1,9,GGJM"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes six columns. The heading's second field is 2 instead of the 1 used by the calculation
    ''' blocks above, and every item identifier carries an A prefix.
    ''' </summary>
    Private Sub SetFoundationMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        '//////////////////地下连续墙/土层锚杆支护方案编制//////////////////////////////////////////////
        gMenuItem(0, lngTemp) = "基坑施工方案(&T)"
        gMenuItem(1, lngTemp) = "a,2,10,1"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "地下连续墙(&L)"
        gMenuItem(1, lngTemp) = "A11101,1,10,LXQ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "土钉墙方案(&T)"
        gMenuItem(1, lngTemp) = "A11103,1,10,TDQ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢板桩方案(&G)"
        gMenuItem(1, lngTemp) = "A11107,1,10,GBZ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢支撑安装施工方案(&G)"
        gMenuItem(1, lngTemp) = "A11108,1,10,GZC"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "土层锚杆施工方案(&Y)"
        gMenuItem(1, lngTemp) = "A11109,1,10,YYL"

        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Writes four columns with third field 11 and, like SetFoundationMenu, a heading whose second
    ''' field is 2. The first item's fourth field, JSJ, also appears in SetDzMenu and SetWaterMenu.
    ''' </summary>
    Private Sub SetTechnologyMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "施工工艺演示(&T)"
        gMenuItem(1, lngTemp) = "a,2,11,1"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地架施工(&G)"
        gMenuItem(1, lngTemp) = "A11701,1,11,JSJ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "混凝土墙施工(&Q)"
        gMenuItem(1, lngTemp) = "A11702,1,11,HNTQ"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "混凝土柱施工(&Z)"
        gMenuItem(1, lngTemp) = "A11703,1,11,HNTZ"

        lngTemp = lngTemp + 1
        lngT = lngTemp
    End Sub
    ''' <summary>
    ''' Writes two headings in one call: third field 20 with one item, then third field 21 with
    ''' seven items, ten columns in all. The caller gets a single lngT covering both, so a start at
    ''' column 100 returns 110.
    ''' </summary>
    Private Sub SetTubeAndWellMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "顶管(&D)"
        gMenuItem(1, lngTemp) = "a,1,20,0"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "顶管计算(&B)"
        gMenuItem(1, lngTemp) = "S11101,1,20,DGJS"

        lngTemp = lngTemp + 1
        ' For this second heading the index simply continues, so it takes the column right after
        ' the first heading's only item.
        gMenuItem(0, lngTemp) = "沉井(&C)"
        gMenuItem(1, lngTemp) = "a,1,21,0"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井垫木和砂垫层计算(&B)"
        gMenuItem(1, lngTemp) = "S11201,1,21,CJDM"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井下沉验算(&B)"
        gMenuItem(1, lngTemp) = "S11202,1,21,CJXC"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井井壁强度验算(&B)"
        gMenuItem(1, lngTemp) = "S11203,1,21,CJJB"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井渗透水量计算(&B)"
        gMenuItem(1, lngTemp) = "S11204,1,21,CJST"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井下沉稳定性验算(&B)"
        ' CJXC repeats the fourth field of the S11202 row; only the identifier S11205 and the
        ' caption tell this row apart.
        gMenuItem(1, lngTemp) = "S11205,1,21,CJXC"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "沉井抗浮稳定性验算(&B)"
        gMenuItem(1, lngTemp) = "S11207,1,21,CJKF"

        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "地基承载力验算(&B)"
        gMenuItem(1, lngTemp) = "S11208,1,21,CJDJ"


        lngTemp = lngTemp + 1
        ' With ten columns written from start to start + 9, lngT becomes start + 10.
        lngT = lngTemp
    End Sub
End Module
