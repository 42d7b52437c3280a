' Fills the shared gMenuItem table with menu groups for construction calculations, one group per
' Sub. Each Sub writes rows one after another from the index it is given. Row 0 holds the caption
' and row 1 holds a comma-separated descriptor. The next free index comes back through lngT, so
' passing one Sub's lngT as the next Sub's start puts groups back to back with no gaps or overlap.
' Each group opens with a header row whose descriptor starts with "a", followed by its item rows.
Partial Module MdiMenu

    ''' <summary>
    ''' Writes four rows from lngTemp: one header and three items. A start of 10 fills 10 through 13
    ''' and sets lngT to 14. lngTemp is ByVal, so the caller's start value stays unchanged and only
    ''' lngT reports where the group ended. The header and all of its items share the third
    ''' descriptor field, 23.
    ''' </summary>
    Private Sub SetCofferdamMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        ' The & before a letter marks that letter as the menu access key, following the Windows
        ' menu convention.
        gMenuItem(0, lngTemp) = "临时围堰(&L)"
        gMenuItem(1, lngTemp) = "a,1,23,0"
        ' The index is incremented after every row, including the last, so lngTemp always points
        ' at the next free slot, which is the value lngT must receive.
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
        ' lngT is set only here, after all rows are written. A row added below this line would be
        ' written, but lngT would not count it, and the next group chained from lngT would
        ' overwrite it.
        lngT = lngTemp

    End Sub
    ''' <summary>
    ''' Follows the same pattern as the cofferdam group, with third field 24. It writes three rows,
    ''' so lngT = start + 3.
    ''' </summary>
    Private Sub SetSupportFrameMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "承重架设计(&C)"
        gMenuItem(1, lngTemp) = "a,1,24,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁式桥型钢架立柱计算(&J)"
        gMenuItem(1, lngTemp) = "S10304,1,24,LXZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁式桥钢桁架立柱计算(&H)"
        gMenuItem(1, lngTemp) = "S10305,1,24,LHZJ"
        lngTemp = lngTemp + 1
        lngT = lngTemp

    End Sub
    ''' <summary>
    ''' Writes five rows, a header and four items, under third field 25, so lngT = start + 5.
    ''' </summary>
    Private Sub SetRopeJSMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "缆索吊装(&L)"
        gMenuItem(1, lngTemp) = "a,1,25,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "主索计算(&Z)"
        gMenuItem(1, lngTemp) = "S10401,1,25,ZSJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "扣索计算(&K)"
        gMenuItem(1, lngTemp) = "S10402,1,25,KSJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "牵引索计算(&Q)"
        gMenuItem(1, lngTemp) = "S10403,1,25,QYJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "起重索计算(&Q)"
        gMenuItem(1, lngTemp) = "S10404,1,25,QZJS"
        lngTemp = lngTemp + 1
        lngT = lngTemp

    End Sub
    ''' <summary>
    ''' Writes three rows under third field 26, so lngT = start + 3.
    ''' </summary>
    Private Sub SetBaseMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "基础沉降(&J)"
        gMenuItem(1, lngTemp) = "a,1,26,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "天然基础沉降计算(&T)"
        gMenuItem(1, lngTemp) = "S10501,1,26,TJCJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "桩基础沉降计算(&Z)"
        gMenuItem(1, lngTemp) = "S10502,1,26,ZJCJ"
        lngTemp = lngTemp + 1
        lngT = lngTemp

    End Sub
    ''' <summary>
    ''' Writes 17 rows, a header and 16 items, so a start of 40 returns lngT = 57. Unlike the groups
    ''' above, the header descriptor ends in 1 rather than 0, and the third field is 0. The fourth
    ''' field is not unique here, since XLPT appears on two rows, so rows differ by their first
    ''' field.
    ''' </summary>
    Private Sub SetForJSJMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "脚手架(&J)"
        gMenuItem(1, lngTemp) = "a,1,0,1"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式钢管脚手架计算(&K)"
        gMenuItem(1, lngTemp) = "20023,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架计算(&S)"
        gMenuItem(1, lngTemp) = "20024,1,0,XTJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架带联梁计算(&D)"
        gMenuItem(1, lngTemp) = "20025,1,0,XTLL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢管悬挑脚手架计算(&W)"
        gMenuItem(1, lngTemp) = "20030,1,0,GGLL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑架阳角型钢计算(&T)"
        gMenuItem(1, lngTemp) = "20034,1,0,YJXG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式卸料平台计算(&L)"
        gMenuItem(1, lngTemp) = "20027,1,0,XLPT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式卸料平台计算(&X)"
        gMenuItem(1, lngTemp) = "20021,1,0,XLPT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "10021,1,0,LGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式楼板模板支架计算(&B)"
        gMenuItem(1, lngTemp) = "10020,1,0,BGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂楼板模板支架计算(&M)"
        gMenuItem(1, lngTemp) = "10019,1,0,MBZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "扣件式钢管脚手架构造要求一(&G)"
        gMenuItem(1, lngTemp) = "20028,1,0,GZYQ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "扣件式钢管脚手架构造要求二(&K)"
        gMenuItem(1, lngTemp) = "20029,1,0,GZYK"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式脚手架方案(&D)"
        gMenuItem(1, lngTemp) = "A11202,1,0,LDSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式脚手架方案(&X)"
        gMenuItem(1, lngTemp) = "A11203,1,0,XTSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式带联梁脚手架(&L)"
        gMenuItem(1, lngTemp) = "A11205,1,0,XTLD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式卸料平台(&P)"
        gMenuItem(1, lngTemp) = "A11204,1,0,XTPT"
        lngTemp = lngTemp + 1
        lngT = lngTemp

    End Sub

    ''' <summary>
    ''' Writes five groups in one call, with 19, 6, 4, 2 and 4 rows, for 35 rows in all, so lngT =
    ''' start + 35. The first group holds SetForJSJMenu's scaffolding items plus extra ones. The
    ''' three template-support items that SetForJSJMenu lists under its scaffolding header appear
    ''' here in their own group with third field 1.
    ''' </summary>
    Private Sub SetForJSJMenuUp(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "脚手架(&J)"
        gMenuItem(1, lngTemp) = "a,1,0,1"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式钢管脚手架计算(&K)"
        gMenuItem(1, lngTemp) = "20023,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架计算(&S)"
        gMenuItem(1, lngTemp) = "20024,1,0,XTJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "型钢悬挑脚手架带联梁计算(&D)"
        gMenuItem(1, lngTemp) = "20025,1,0,XTLL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "钢管悬挑脚手架计算(&W)"
        gMenuItem(1, lngTemp) = "20030,1,0,GGLL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "多排悬挑脚手架主梁计算(&W)"
        gMenuItem(1, lngTemp) = "14002,1,0,DPLL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂扣件脚手架计算(&W)"
        gMenuItem(1, lngTemp) = "20051,1,0,MTJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑架阳角型钢计算(&T)"
        gMenuItem(1, lngTemp) = "20034,1,0,YJXG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "爬架计算(&J)"
        gMenuItem(1, lngTemp) = "20036,1,0,PJJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "门式落地外架计算(&W)"
        gMenuItem(1, lngTemp) = "20041,1,0,MLDJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式卸料平台计算(&L)"
        gMenuItem(1, lngTemp) = "20027,1,0,XLPT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式卸料平台计算(&X)"
        gMenuItem(1, lngTemp) = "20021,1,0,XLPT"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "竹木脚手架计算(&M)"
        gMenuItem(1, lngTemp) = "20031,1,0,MJSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "扣件式钢管脚手架构造要求一(&G)"
        gMenuItem(1, lngTemp) = "20028,1,0,GZYQ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "扣件式钢管脚手架构造要求二(&K)"
        gMenuItem(1, lngTemp) = "20029,1,0,GZYK"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式脚手架方案(&D)"
        gMenuItem(1, lngTemp) = "A11202,1,0,LDSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式脚手架方案(&X)"
        gMenuItem(1, lngTemp) = "A11203,1,0,XTSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式带联梁脚手架(&L)"
        gMenuItem(1, lngTemp) = "A11205,1,0,XTLD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式卸料平台(&P)"
        gMenuItem(1, lngTemp) = "A11204,1,0,XTPT"

        ' This increment follows the last scaffolding item, so the second header takes a fresh
        ' index. From here on, each header starts a new third-field value that its items repeat.
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "模板支架(&W)"
        gMenuItem(1, lngTemp) = "a,1,1,0"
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
        gMenuItem(0, lngTemp) = "门式梁模板架计算(&S)"
        gMenuItem(1, lngTemp) = "20042,1,1,MLMB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "门式板模板架计算(&W)"
        gMenuItem(1, lngTemp) = "20043,1,1,MBMB"


        ' Opens the third group with third field 12. SetDJSGMenu's rows also use 12, so that value
        ' alone does not single out one group.
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "碗扣脚手架(&W)"
        gMenuItem(1, lngTemp) = "a,1,12,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂楼板模板支架计算(&M)"
        gMenuItem(1, lngTemp) = "13001,1,12,WBZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式楼板模板支架计算(&B)"
        ' WGZJ appears as the fourth field on both this row and the next. Only the first field,
        ' 13002 versus 13003, tells them apart.
        gMenuItem(1, lngTemp) = "13002,1,12,WGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "13003,1,12,WGZJ"
        lngTemp = lngTemp + 1
        ' This header follows the previous item directly, with no separator row between groups.
        ' Its group holds a single item under third field 13.
        gMenuItem(0, lngTemp) = "工具式脚手架(&J)"
        gMenuItem(1, lngTemp) = "a,1,13,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "附着式升降脚手架(&M)"
        gMenuItem(1, lngTemp) = "14001,1,13,FQSJ"
        ' The increment after the single item gives the next header its own index. Without it, the
        ' 承插型盘扣式 header would overwrite the 附着式升降脚手架 row.
        lngTemp = lngTemp + 1

        ' The last group uses third field 101. Its first two items share the fourth field PKJS.
        gMenuItem(0, lngTemp) = "承插型盘扣式脚手架(&P)"
        gMenuItem(1, lngTemp) = "a,1,101,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "承插型盘扣式钢管脚手架计算(&J)"
        gMenuItem(1, lngTemp) = "14006,1,101,PKJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "承插型盘扣式梁模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "14007,1,101,PKJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "承插型盘扣式板模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "14008,1,101,PKBS"
        lngTemp = lngTemp + 1


        ' lngT now equals the original start plus 35, one past the last 承插型盘扣式 item.
        lngT = lngTemp

    End Sub

    ''' <summary>
    ''' Writes 14 rows, a header and 13 items, under third field 12. A start of 0 gives lngT = 14.
    ''' </summary>
    Private Sub SetDJSGMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "冬期施工(&D)"
        gMenuItem(1, lngTemp) = "a,1,12,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "混凝土养护时初始温度(&C)"
        gMenuItem(1, lngTemp) = "12001,1,12,YHWD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "加热养护阶段时间(&Y)"
        gMenuItem(1, lngTemp) = "12002,1,12,YHJD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "加热养护所需热量(&H)"
        gMenuItem(1, lngTemp) = "12003,1,12,YHRL"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "斯氏蓄热法热工计算(&R)"
        gMenuItem(1, lngTemp) = "12004,1,12,RGJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "吴氏蓄热法热工计算(&R)"
        gMenuItem(1, lngTemp) = "12005,1,12,WSJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "综合蓄热法计算(&J)"
        gMenuItem(1, lngTemp) = "12006,1,12,CRJS"
        lngTemp = lngTemp + 1
        ' Rows keep the order in which they are written, not the order of their first field, so
        ' 12013 sits between 12006 and 12007.
        gMenuItem(0, lngTemp) = "内部通气法热工计算(&T)"
        gMenuItem(1, lngTemp) = "12013,1,12,TQRG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "暖棚法热工计算(&N)"
        gMenuItem(1, lngTemp) = "12007,1,12,NPRG"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "毛管模板法热工计算(&M)"
        gMenuItem(1, lngTemp) = "12008,1,12,MGMB"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "电热器法热工计算(&Q)"
        gMenuItem(1, lngTemp) = "12009,1,12,DRQF"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "电极加热法热工计算(&S)"
        gMenuItem(1, lngTemp) = "12010,1,12,DJJR"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "红外线法热工计算(&H)"
        gMenuItem(1, lngTemp) = "12011,1,12,HWXF"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "用成熟度法计算(&U)"
        gMenuItem(1, lngTemp) = "12012,1,12,CSDF"
        lngTemp = lngTemp + 1

        lngT = lngTemp

    End Sub
    ''' <summary>
    ''' Writes three rows, so lngT = start + 3. The header descriptor "a,1,0,1" matches
    ''' SetForJSJMenu's header. Both items reuse the fourth field KJS and differ only in their first
    ''' field, 15001 and 15002.
    ''' </summary>
    Private Sub SetZHYMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        gMenuItem(0, lngTemp) = "安全工作载荷(&J)"
        gMenuItem(1, lngTemp) = "a,1,0,1"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "自撑式带悬臂脚手架(&Z)"
        gMenuItem(1, lngTemp) = "15001,1,0,KJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挂式无悬臂脚手架(&X)"
        gMenuItem(1, lngTemp) = "15002,1,0,KJS"
        lngTemp = lngTemp + 1

        lngT = lngTemp

    End Sub

End Module
