' Fills the shared table gMenuItem with menu definitions, one column per item: row 0 holds the
' caption and row 1 holds a comma-separated descriptor string. Each Sub writes a run of
' consecutive columns, starting at the index it is given. Every run opens with a header entry
' whose descriptor begins with "a", followed by child entries whose third field repeats the
' header's number. The start index is passed ByVal, so each Sub returns its final position through
' lngT. A caller passes that value as the start of the next Sub so the runs follow one another
' without gaps or overwrites.
Partial Module MdiMenu

    '设置菜单
    Private Sub SetSZJSMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes 45 entries in a fixed order across eleven header groups: 23, 19, 24, 20, 21, 22,
        ' 25, 26, 27, 28 and 29. Started at column 100, it fills columns 100 through 144 and
        ' leaves lngT at 145. The second dimension of gMenuItem must already reach that far, or
        ' the first assignment past its bound raises an index error.
        gMenuItem(0, lngTemp) = "临时围堰(&L)" : gMenuItem(1, lngTemp) = "a,1,23,0"
        ' Advancing after every entry keeps one column per item. Dropping an increment would let
        ' the next entry overwrite this one.
        lngTemp = lngTemp + 1

        ' A child descriptor keeps the header's second field, 1, and its third field, 23, which
        ' ties it to the header written just before. The first and fourth fields vary per item.
        gMenuItem(0, lngTemp) = "单壁板桩墙围堰计算(&B)" : gMenuItem(1, lngTemp) = "S10101,1,23,DBWY"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "土和块石防水围堰计算(&B)" : gMenuItem(1, lngTemp) = "S10104,1,23,TSWY"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "连环格仓式防水围堰计算(&B)" : gMenuItem(1, lngTemp) = "S10105,1,23,GCWY"
        lngTemp = lngTemp + 1

        ' A new header starts a new group. Its number, 19, is repeated by each following child
        ' until the next header appears.
        gMenuItem(0, lngTemp) = "模板设计(&M)" : gMenuItem(1, lngTemp) = "a,1,19,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "大断面柱模板计算(&Z)" : gMenuItem(1, lngTemp) = "10016,1,19,ZK"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "承重架设计(&C)" : gMenuItem(1, lngTemp) = "a,1,24,0"
        lngTemp = lngTemp + 1

        ' These three captions have no ampersand, so, unlike their neighbours, they carry no
        ' marked access key.
        gMenuItem(0, lngTemp) = "梁式桥扣件式模板支架计算" : gMenuItem(1, lngTemp) = "S10301,1,24,LKZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "梁式桥碗扣式模板支架计算" : gMenuItem(1, lngTemp) = "S10302,1,24,LWZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "梁式桥门式梁模板支架计算" : gMenuItem(1, lngTemp) = "S10303,1,24,LMZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "梁式桥型钢架立柱计算(&J)" : gMenuItem(1, lngTemp) = "S10304,1,24,LXZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "梁式桥钢桁架立柱计算(&H)" : gMenuItem(1, lngTemp) = "S10305,1,24,LHZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "顶管(&D)" : gMenuItem(1, lngTemp) = "a,1,20,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "顶管计算(&B)" : gMenuItem(1, lngTemp) = "S11101,1,20,DGJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "沉井(&C)" : gMenuItem(1, lngTemp) = "a,1,21,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "沉井垫木和砂垫层计算(&B)" : gMenuItem(1, lngTemp) = "S11201,1,21,CJDM"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "沉井下沉验算(&B)" : gMenuItem(1, lngTemp) = "S11202,1,21,CJXC"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "沉井井壁强度验算(&B)" : gMenuItem(1, lngTemp) = "S11203,1,21,CJJB"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "沉井渗透水量计算(&B)" : gMenuItem(1, lngTemp) = "S11204,1,21,CJST"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "沉井下沉稳定性验算(&B)" : gMenuItem(1, lngTemp) = "S11205,1,21,CJXC"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "沉井抗浮稳定性验算(&B)" : gMenuItem(1, lngTemp) = "S11207,1,21,CJKF"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "地基承载力验算(&B)" : gMenuItem(1, lngTemp) = "S11208,1,21,CJDJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "异型梁工程(&Y)" : gMenuItem(1, lngTemp) = "a,1,22,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "箱型梁及支撑计算(&B)" : gMenuItem(1, lngTemp) = "S11301,1,22,XLZC"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "缆索吊装(&L)" : gMenuItem(1, lngTemp) = "a,1,25,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "主索计算(&Z)" : gMenuItem(1, lngTemp) = "S10401,1,25,ZSJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "扣索计算(&K)" : gMenuItem(1, lngTemp) = "S10402,1,25,KSJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "牵引索计算(&Q)" : gMenuItem(1, lngTemp) = "S10403,1,25,QYJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "起重索计算(&Q)" : gMenuItem(1, lngTemp) = "S10404,1,25,QZJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "基础沉降(&J)" : gMenuItem(1, lngTemp) = "a,1,26,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "天然基础沉降计算(&T)" : gMenuItem(1, lngTemp) = "S10501,1,26,TJCJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "桩基础沉降计算(&Z)" : gMenuItem(1, lngTemp) = "S10502,1,26,ZJCJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "边坡(&L)" : gMenuItem(1, lngTemp) = "a,1,27,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "平面滑动法边坡稳定性计算(&P)" : gMenuItem(1, lngTemp) = "S10601,1,27,PHBP"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "折线滑动法边坡稳定性计算(&Z)" : gMenuItem(1, lngTemp) = "S10603,1,27,ZHBP"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "预应力锚杆设计计算(&Y)" : gMenuItem(1, lngTemp) = "S10604,1,27,YMBP"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "岩石锚喷支护设计计算(&P)" : gMenuItem(1, lngTemp) = "S10605,1,27,MZBP"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "爆破(&B)" : gMenuItem(1, lngTemp) = "a,1,28,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "常用爆破计算一(&Y)" : gMenuItem(1, lngTemp) = "S10701,1,28,BPJ1"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "常用爆破计算二(&E)" : gMenuItem(1, lngTemp) = "S10702,1,28,BPJ2"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "控制爆破计算(&K)" : gMenuItem(1, lngTemp) = "S10703,1,28,KZBP"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "爆破安全计算(&A)" : gMenuItem(1, lngTemp) = "S10704,1,28,BPAQ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "隧道(&S)" : gMenuItem(1, lngTemp) = "a,1,29,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "供风供水计算(&F)" : gMenuItem(1, lngTemp) = "S10801,1,29,GFJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "供电照明计算(&D)" : gMenuItem(1, lngTemp) = "S10802,1,29,ZMJS"
        lngTemp = lngTemp + 1

        ' lngT receives the index one past the last column written, not the last column used. That
        ' is the value the next Sub should start from.
        lngT = lngTemp
    End Sub

    '设置菜单-石化
    Private Sub SetMBMenu_SH(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes 13 entries using groups 50, 53 and 51 in that order, so group numbers need not
        ' rise with position. A start of k returns k plus 13.
        gMenuItem(0, lngTemp) = "石化模板(&S)" : gMenuItem(1, lngTemp) = "a,1,50,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "石化梁模板支架计算(&Z)" : gMenuItem(1, lngTemp) = "SH10102,1,50,ZJCJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "石化脚手架(&S)" : gMenuItem(1, lngTemp) = "a,1,53,0"
        lngTemp = lngTemp + 1

        ' All eight children under header 53 share the fourth field SJSJ. They differ only in
        ' their first field and caption.
        gMenuItem(0, lngTemp) = "钢管挑支架斜撑计算(&Z)" : gMenuItem(1, lngTemp) = "SH20111,1,53,SJSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "单独柱脚手架斜撑计算(&Z)" : gMenuItem(1, lngTemp) = "SH20107,1,53,SJSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "吊架操作架设计计算(&Z)" : gMenuItem(1, lngTemp) = "SH20108,1,53,SJSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "之字型斜道架体计算(&Z)" : gMenuItem(1, lngTemp) = "SH20110,1,53,SJSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "石化下小上大变径脚手架规范计算(&Z)" : gMenuItem(1, lngTemp) = "SH20103,1,53,SJSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "不等直径脚手架斜撑形式计算(&Z)" : gMenuItem(1, lngTemp) = "SH20104,1,53,SJSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "双排标准扣件脚手架计算(&Z)" : gMenuItem(1, lngTemp) = "SH20101,1,53,SJSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "石化满堂脚手架设计计算(&Z)" : gMenuItem(1, lngTemp) = "SH20109,1,53,SJSJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "石化混凝土(&H)" : gMenuItem(1, lngTemp) = "a,1,51,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "混凝土强度检验评定表(&Z)" : gMenuItem(1, lngTemp) = "SH10111,1,51,ZJCJ"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    '设置菜单-云南
    Private Sub SetFlatMenu_YuNan(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes two entries. This header's last field is 1, whereas every header in SetSZJSMenu
        ' uses 0.
        gMenuItem(0, lngTemp) = "智能爬架(&S)" : gMenuItem(1, lngTemp) = "a,1,202,1"
        lngTemp = lngTemp + 1

        ' The first field PT10101 also appears on every child written by SeelvoTroMenu_FuJian.
        gMenuItem(0, lngTemp) = "升降平台脚手架(&M)" : gMenuItem(1, lngTemp) = "PT10101,1,202,ptsj"
        lngTemp = lngTemp + 1

        ' As in every Sub here, lngT is assigned only after the last entry, so it counts all the
        ' entries written above.
        lngT = lngTemp
    End Sub

    '设置菜单-云南
    Private Sub SetLKMenu_YuNan(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes 4 entries. This header reuses group number 202, which is also used by
        ' SetFlatMenu_YuNan, SeelvoTroMenu_FuJian, SetMenuForShanghai and
        ' SetMenuForShanghai_2017.
        gMenuItem(0, lngTemp) = "轮扣式脚手架体系(&S)" : gMenuItem(1, lngTemp) = "a,1,202,1"
        lngTemp = lngTemp + 1

        ' These first fields are nine-digit numbers rather than a letter prefix. Here they are
        ' only text inside the descriptor string.
        gMenuItem(0, lngTemp) = "轮扣式钢管脚手架(&M)" : gMenuItem(1, lngTemp) = "201612001,1,202,ptsj"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "轮扣式梁模板支撑架(&M)" : gMenuItem(1, lngTemp) = "201612002,1,202,ptsj"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "轮扣式钢管楼板支撑架(&M)" : gMenuItem(1, lngTemp) = "201612003,1,202,ptsj"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub
    '设置菜单-福建
    Private Sub SeelvoTroMenu_FuJian(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes five entries. All four children carry the identical descriptor
        ' "PT10101,1,202,ptsj", so row 1 alone cannot distinguish them; only the caption and
        ' column position differ.
        gMenuItem(0, lngTemp) = "恒筑模架支撑体系(&S)" : gMenuItem(1, lngTemp) = "a,1,202,1"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "恒筑板模板支撑架计算(&M)" : gMenuItem(1, lngTemp) = "PT10101,1,202,ptsj"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "恒筑梁模板支撑架计算(&M)" : gMenuItem(1, lngTemp) = "PT10101,1,202,ptsj"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "恒筑剪力墙模板计算(&M)" : gMenuItem(1, lngTemp) = "PT10101,1,202,ptsj"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "恒筑高大模板支撑架计算(&M)" : gMenuItem(1, lngTemp) = "PT10101,1,202,ptsj"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub
    '设置菜单-浙江
    Private Sub SetMBMenu_ZheJiang(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes six entries under group 52. The last two children use first fields with an "A"
        ' prefix instead of the "ZJ" prefix used by the others.
        gMenuItem(0, lngTemp) = "浙江模板(&S)" : gMenuItem(1, lngTemp) = "a,1,52,1"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "浙江梁模板支架计算(&T)" : gMenuItem(1, lngTemp) = "ZJ10103,1,52,LGZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "浙江落地式楼板模板支架计算(&T)" : gMenuItem(1, lngTemp) = "ZJ10104,1,52,BGZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "浙江满堂楼板模板支架计算(&T)" : gMenuItem(1, lngTemp) = "ZJ10105,1,52,MBZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "模板支架方案(&Z)" : gMenuItem(1, lngTemp) = "A11021,1,52,MBFA"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "大模板方案设计(&M)" : gMenuItem(1, lngTemp) = "A11606,1,52,BIGM"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    '设置菜单-临时支撑结构
    Private Sub SetTempStructureMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes four entries under group 201. The header caption has no ampersand, and the second
        ' and third children share the fourth field WGZJ.
        gMenuItem(0, lngTemp) = "临时支撑结构规范计算" : gMenuItem(1, lngTemp) = "a,1,201,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "满堂楼板模板支架计算(&M)" : gMenuItem(1, lngTemp) = "LS001,1,201,WBZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "落地式楼板模板支架计算(&B)" : gMenuItem(1, lngTemp) = "LS002,1,201,WGZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "梁模板支架计算(&J)" : gMenuItem(1, lngTemp) = "LS003,1,201,WGZJ"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    '设置菜单-上海
    Private Sub SetMenuForShanghai(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes six entries under group 202, covering SH001 through SH005 in order. The same
        ' codes reappear split between SetMenuForShanghai_JSJ and SetMenuForShanghai_MB, where
        ' each child's third field changes to that Sub's own header number.
        gMenuItem(0, lngTemp) = "上海规范计算(&M)" : gMenuItem(1, lngTemp) = "a,1,202,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "满堂楼板模板支架计算(&M)" : gMenuItem(1, lngTemp) = "SH001,1,202,SBZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "落地式楼板模板支架计算(&B)" : gMenuItem(1, lngTemp) = "SH002,1,202,SLDZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "梁模板支架计算(&J)" : gMenuItem(1, lngTemp) = "SH003,1,202,SLZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "型钢悬挑脚手架计算(&S)" : gMenuItem(1, lngTemp) = "SH004,1,202,XTJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "型钢悬挑脚手架带联梁计算(&D)" : gMenuItem(1, lngTemp) = "SH005,1,202,XTLL"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    '设置菜单-上海-脚手架
    Private Sub SetMenuForShanghai_JSJ(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes three entries, repeating the SH004 and SH005 descriptors with group 203 in place
        ' of 202.
        gMenuItem(0, lngTemp) = "上海地标(DG/TJ08-2002-2006)(&M)" : gMenuItem(1, lngTemp) = "a,1,203,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "型钢悬挑脚手架计算(&S)" : gMenuItem(1, lngTemp) = "SH004,1,203,XTJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "型钢悬挑脚手架带联梁计算(&D)" : gMenuItem(1, lngTemp) = "SH005,1,203,XTLL"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    '设置菜单-上海-模板
    Private Sub SetMenuForShanghai_MB(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes four entries under group 204, repeating SH001 through SH003 with their fourth
        ' fields unchanged from the group 202 versions.
        gMenuItem(0, lngTemp) = "上海地标(DG/TJ08-16-2011)(&M)" : gMenuItem(1, lngTemp) = "a,1,204,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "满堂楼板模板支架计算(&M)" : gMenuItem(1, lngTemp) = "SH001,1,204,SBZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "落地式楼板模板支架计算(&B)" : gMenuItem(1, lngTemp) = "SH002,1,204,SLDZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "梁模板支架计算(&J)" : gMenuItem(1, lngTemp) = "SH003,1,204,SLZJ"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    '设置菜单-建设机械
    Private Sub SetMenuEstablishment(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes two entries. Its child descriptor matches the one in SetMenu2015 except for the
        ' third field, which is 205 here and 501 there.
        gMenuItem(0, lngTemp) = "垂直运输设施(&M)" : gMenuItem(1, lngTemp) = "a,1,205,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "施工电梯计算(&M)" : gMenuItem(1, lngTemp) = "201510101,1,205,SGDT"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    '设置菜单-2015新标准
    Private Sub SetMenu2015(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes two entries under group 501, using the same first and fourth fields as the child
        ' in SetMenuEstablishment.
        gMenuItem(0, lngTemp) = "临时调试(&M)" : gMenuItem(1, lngTemp) = "a,1,501,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "施工电梯计算(&M)" : gMenuItem(1, lngTemp) = "201510101,1,501,SGDT"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub

    '设置菜单-2017新标准
    Private Sub SetMenu2017(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes four entries under group 701. The three children share the fourth field jsj and
        ' differ only in their nine-digit first fields and captions.
        gMenuItem(0, lngTemp) = "碗扣临时调试(&M)" : gMenuItem(1, lngTemp) = "a,1,701,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "碗扣脚手架(&M)" : gMenuItem(1, lngTemp) = "201706001,1,701,jsj"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "碗扣梁模板支架(&M)" : gMenuItem(1, lngTemp) = "201706002,1,701,jsj"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "碗扣板模板支架(&M)" : gMenuItem(1, lngTemp) = "201706003,1,701,jsj"
        lngTemp = lngTemp + 1

        lngT = lngTemp
    End Sub
    '设置菜单-上海新标准
    Private Sub SetMenuForShanghai_2017(ByVal lngTemp As Long, ByRef lngT As Long)
        ' Writes five entries under group 202. Compared with SetMenuForShanghai, it leaves out
        ' SH002 and adds a prefix to each child caption, while the other descriptors stay
        ' identical.
        gMenuItem(0, lngTemp) = "上海规范计算(&M)" : gMenuItem(1, lngTemp) = "a,1,202,0"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "上海楼板模板支架计算(&M)" : gMenuItem(1, lngTemp) = "SH001,1,202,SBZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "上海梁模板支架计算(&J)" : gMenuItem(1, lngTemp) = "SH003,1,202,SLZJ"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "上海型钢悬挑脚手架计算(&S)" : gMenuItem(1, lngTemp) = "SH004,1,202,XTJS"
        lngTemp = lngTemp + 1

        gMenuItem(0, lngTemp) = "上海型钢悬挑脚手架带联梁计算(&D)" : gMenuItem(1, lngTemp) = "SH005,1,202,XTLL"
        lngTemp = lngTemp + 1

        ' Started at column k, this Sub leaves lngT at k plus 5, ready for any Sub written after
        ' it.
        lngT = lngTemp
    End Sub

End Module
