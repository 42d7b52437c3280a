Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports DevExpress.XtraBars
Imports System.Windows.Forms
Partial Module MdiMenu
    ''' <summary>
    ''' Fills gMenuItem for the edition in MdiMain.gPublicType, one row per menu line. Column 0
    ''' holds the caption and column 1 a comma-separated descriptor. A descriptor starting with "a"
    ''' opens a group and carries that group's number in its third field. One starting with "b" goes
    ''' with a "-" caption as a separator. Any other descriptor starts with the entry's ID. Rows in
    ''' most blocks repeat the number of the "a" row above them in their third field, so moving an
    ''' entry to another block means changing that field as well as the row's position.
    ''' </summary>
    Private Sub setMenu_bak()
        ' i is the next row to write. Every branch except 0 and 13 starts at row 0.
        Dim i As Long = 0
        ' An edition number that matches no Case writes no rows. Nothing here clears gMenuItem, so
        ' the table then keeps whatever it held before the call. Likewise, a branch shorter than
        ' the previous fill leaves the old rows beyond its last one in place.
        Select Case MdiMain.gPublicType
            ' Each branch holds its own copy of every group it lists, and nothing is shared
            ' between branches. Adding an entry to a group for all editions means adding it in
            ' every branch that writes that group. Paired values such as 0 and 13 get identical
            ' rows.
            Case 0, 13
                ' Both arguments are i. The tower-crane rows written below start at whatever i
                ' holds once these two calls return, so they follow any rows the calls write only
                ' if the calls advance i.
                Call SetTdMenu(i, i)
                ' Whatever value i holds when SetTdMenu returns is the value SetDzMenu is given.
                ' If i is n after both calls, the rows below fill positions n to n+31. The
                ' tower-crane header goes to n, A11506 to n+21, the lifting header to n+22 and
                ' A11401 to n+31. With n at 0 the branch writes rows 0 to 31.
                Call SetDzMenu(i, i)
                ' Group 2 header. The character after & in a caption becomes the item's access
                ' key. In this branch every row down to the lifting header repeats 2 as its third
                ' field.
                gMenuItem(0, i) = "塔吊基础(&B)"
                ' Split on commas, a header gives four fields: the marker a, then 1, then the
                ' group number 2, then 1. An entry row keeps the same layout, with its ID in place
                ' of the marker and a short code as the fourth field. A separator row stops after
                ' the third field.
                gMenuItem(1, i) = "a,1,2,1"
                i = i + 1

                ' The caption in column 0 and the descriptor in column 1 must share the same index
                ' i. Moving only one of the two assignments would pair this caption with a
                ' neighbour's descriptor. Each pair therefore has to stay together, with its
                ' increment after it.
                gMenuItem(0, i) = "天然基础计算(&S)"
                gMenuItem(1, i) = "10000,1,2,tsjc"
                i = i + 1

                ' The first separator of the block lands at n+2, between 10000 and 10001.
                ' Separators carry no ID. Their third field repeats the group of the header above,
                ' here 2.
                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' The pile-cap and single-pile calculations 10001, 30201 and 30202 fill n+3 to
                ' n+5. They are the second section of the block, closed by the separator at n+6.
                gMenuItem(0, i) = "矩形承台桩基础计算(&W)"
                gMenuItem(1, i) = "10001,1,2,zjc"
                i = i + 1

                gMenuItem(0, i) = "三桩基础计算(&P)"
                gMenuItem(1, i) = "30201,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "单桩基础计算(&D)"
                gMenuItem(1, i) = "30202,1,2,dzjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' 30206 is written before 30203 although its number is higher. Rows appear in the
                ' order the assignments run, not in ID order, so sorting these lines by ID would
                ' reorder the menu.
                gMenuItem(0, i) = "十字交叉梁基础(&N)"
                gMenuItem(1, i) = "30206,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "十字交叉梁桩式基础(&Z)"
                gMenuItem(1, i) = "30203,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' The two attachment calculations 10002 and 30204 take n+10 and n+11. They sit
                ' between the separators at n+9 and n+12.
                gMenuItem(0, i) = "塔吊三附着计算(&C)"
                gMenuItem(1, i) = "10002,1,2,fzjs"
                i = i + 1

                gMenuItem(0, i) = "塔吊四附着计算(&F)"
                gMenuItem(1, i) = "30204,1,2,sfz"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' IDs with six digits such as 100030 appear next to five-digit ones such as 10002,
                ' and later blocks use IDs with an A or S prefix. The first field therefore has no
                ' fixed width, and any reader of these strings has to split on the commas rather
                ' than take fixed columns.
                gMenuItem(0, i) = "塔吊稳定性验算(&Y)"
                gMenuItem(1, i) = "100030,1,2,wdx"
                i = i + 1

                gMenuItem(0, i) = "边坡桩基倾覆计算(&J)"
                gMenuItem(1, i) = "100031,1,2,zjcw"
                i = i + 1

                gMenuItem(0, i) = "格构柱稳定性计算(&J)"
                gMenuItem(1, i) = "100033,1,2,GGZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' A11502 to A11506 take n+17 to n+21, right after the separator at n+16. No
                ' separator follows A11506, because the next group opens with an a row, not a b
                ' row.
                gMenuItem(0, i) = "天然基础(&S)"
                gMenuItem(1, i) = "A11502,1,2,TRJC"
                i = i + 1

                gMenuItem(0, i) = "桩与十字梁基础(&J)"
                gMenuItem(1, i) = "A11503,1,2,SZL"
                i = i + 1

                gMenuItem(0, i) = "四桩与承台基础(&Z)"
                gMenuItem(1, i) = "A11504,1,2,SZCT"
                i = i + 1

                gMenuItem(0, i) = "三桩与承台基础(&T)"
                gMenuItem(1, i) = "A11505,1,2,AZCT"
                i = i + 1

                gMenuItem(0, i) = "单桩与承台基础(&D)"
                gMenuItem(1, i) = "A11506,1,2,DZCT"
                i = i + 1

                '结构吊装
                gMenuItem(0, i) = "结构吊装(&G)"
                ' Group 3 opens at n+22, right after the last group-2 entry. Its header has 1 in
                ' both the second and fourth fields, as the group 2 header above does. Every entry
                ' down to the end of the branch repeats 3 as its third field.
                gMenuItem(1, i) = "a,1,3,1"
                i = i + 1

                ' The rope and lifting-tool calculations 10090 and 10091 take n+23 and n+24. The
                ' separator at n+25 ends the block's first section.
                gMenuItem(0, i) = "吊绳计算(&Z)"
                gMenuItem(1, i) = "10090,1,3,DSJS"
                i = i + 1

                gMenuItem(0, i) = "吊装工具计算(&G)"
                gMenuItem(1, i) = "10091,1,3,DGJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                ' 10092 to 10095 take n+26 to n+29 with no separator between them. The 10, 50
                ' branch puts one more separator between 10094 and 10095, so its 10095 sits two
                ' rows after 10094 instead of one.
                gMenuItem(0, i) = "滑车和滑车组计算(&H)"
                gMenuItem(1, i) = "10092,1,3,HCJS"
                i = i + 1

                gMenuItem(0, i) = "卷扬机牵引力及锚固压重计算(&H)"
                gMenuItem(1, i) = "10093,1,3,JSJ"
                i = i + 1

                gMenuItem(0, i) = "锚碇计算(&H)"
                gMenuItem(1, i) = "10094,1,3,MDJS"
                i = i + 1

                gMenuItem(0, i) = "柱绑扎吊点位置计算(&H)"
                gMenuItem(1, i) = "10095,1,3,DDWZ"
                i = i + 1

                ' The separator at n+30 sets the gantry scheme A11401 apart as the block's last
                ' section, directly before the branch ends.
                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                ' With n at 0, this is column 31, the highest index the branch writes. The array's
                ' second dimension must reach n+31.
                gMenuItem(0, i) = "龙门式型钢架方案(&Y)"
                ' This last row of the branch does not advance i, so i ends on this row rather
                ' than one past it. Most branches end this way, and nothing after End Select reads
                ' i.
                gMenuItem(1, i) = "A11401,1,3,LMS"

            ' Scaffolding (0), formwork (1) and tower-crane foundations (2), in that order, with
            ' no lifting block.
            Case 8
                ' This branch writes 60 rows, 0 to 59, and ends on A11506. Scaffolding covers rows
                ' 0 to 20, formwork rows 21 to 37 and the tower-crane block rows 38 to 59.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                ' In every scaffolding block in this method, 20023 is the single entry before the
                ' first separator. Here it is at row 1 and the separator at row 2.
                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                ' The cantilever entries 20024, 20025, 20030 and 20034 take rows 3 to 6. Branches
                ' 4 and 10, 50 add 14006 and 20036 after them, which moves every later scaffolding
                ' row down by two.
                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                ' 20041 at row 8 opens the third section. The 3, 5 block has no 20041, so its
                ' loading-platform rows follow the separator directly.
                gMenuItem(0, i) = "门式落地外架计算(&W)"
                gMenuItem(1, i) = "20041,1,0,MLDJ"
                i = i + 1

                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                ' XLPT is also the fourth field of 20027 just above. Fourth fields repeat
                ' elsewhere too (szjc, GLQ, JSJ, XTPT, KJS), so only the ID tells such rows apart.
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                ' 20022 and 20031 take rows 12 and 13 between separators at rows 11 and 14. The 3,
                ' 5 block has neither entry nor that pair of separators.
                gMenuItem(0, i) = "格构式型钢井架计算(&J)"
                gMenuItem(1, i) = "20022,1,0,GGJJ"
                i = i + 1

                gMenuItem(0, i) = "竹木脚手架计算(&M)"
                gMenuItem(1, i) = "20031,1,0,MJSJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                ' 20028 and 20029 take rows 15 and 16. The 11, 16, 17 and 19 branches leave out
                ' both entries and the separator before them. For that reason A11202 sits at row
                ' 14 in branch 11 instead of row 17 as here.
                gMenuItem(0, i) = "扣件式钢管脚手架构造要求一(&G)"
                gMenuItem(1, i) = "20028,1,0,GZYQ"
                i = i + 1

                gMenuItem(0, i) = "扣件式钢管脚手架构造要求二(&K)"
                gMenuItem(1, i) = "20029,1,0,GZYK"
                i = i + 1

                ' The four scheme rows A11202, A11203, A11205 and A11204 take rows 17 to 20.
                ' A11206, which branches 4 and 10, 50 place before A11204, is not written here, so
                ' A11204 comes straight after A11205.
                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"
                i = i + 1

                gMenuItem(0, i) = "模板(&M)"
                ' The fourth field of this formwork header is 0. The formwork headers in the other
                ' branches have 1 there.
                gMenuItem(1, i) = "a,1,1,0"
                i = i + 1

                ' Formwork entries run from row 22 to row 37. Compared with the 10, 50 formwork
                ' block, this one has no 10043, 10042, 20044 or 20045, so A11021 at row 35 follows
                ' 20043 directly.
                gMenuItem(0, i) = "中小断面柱模板计算(&D)"
                gMenuItem(1, i) = "100181,1,1,ZMM"
                i = i + 1

                gMenuItem(0, i) = "大断面柱模板计算(&Z)"
                gMenuItem(1, i) = "10016,1,1,ZK"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                ' 10017 and 10034 form the second section, rows 25 and 26. The separators at 24
                ' and 27 bound it.
                gMenuItem(0, i) = "梁模板计算(&L)"
                gMenuItem(1, i) = "10017,1,1,LZ"
                i = i + 1

                gMenuItem(0, i) = "大梁侧模板计算(&W)"
                gMenuItem(1, i) = "10034,1,1,DCZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "墙模板计算(&Q)"
                gMenuItem(1, i) = "100180,1,1,QZ"
                i = i + 1

                ' Here the separator after the slab supports comes after 10020, at row 31, so
                ' 10019 and 10020 stay in one section. Branches 4, 12, 16, 18, 19 and 142 put that
                ' separator between 10019 and 10020 instead. Branches 8 and 10, 50 keep this
                ' layout.
                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                ' Branch 9 writes the same ID 10020 under a shorter caption. Captions are not tied
                ' to IDs, so changing a caption here affects only this branch.
                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                ' 10021 opens the section after the separator at row 31 and sits at row 32. The
                ' portal-frame entries 20042 and 20043 follow at 33 and 34.
                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "门式梁模板架计算(&S)"
                gMenuItem(1, i) = "20042,1,1,MLMB"
                i = i + 1

                gMenuItem(0, i) = "门式板模板架计算(&W)"
                gMenuItem(1, i) = "20043,1,1,MBMB"
                i = i + 1

                ' The scheme rows A11021, A11606 and A11605 take rows 35 to 37. A11605 is the last
                ' formwork row, so the tower-crane header lands at row 38.
                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模块方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,1,XTPT"
                i = i + 1

                '塔吊子菜单
                gMenuItem(0, i) = "塔吊基础(&B)"
                gMenuItem(1, i) = "a,1,2,1"
                i = i + 1

                gMenuItem(0, i) = "天然基础计算(&S)"
                gMenuItem(1, i) = "10000,1,2,tsjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' 10001, 30201 and 30202 take rows 41 to 43. They keep the same section layout as
                ' in 0, 13: one separator before them at row 40 and one after at row 44.
                gMenuItem(0, i) = "矩形承台桩基础计算(&P)"
                gMenuItem(1, i) = "10001,1,2,zjc"
                i = i + 1

                gMenuItem(0, i) = "三桩基础计算(&B)"
                gMenuItem(1, i) = "30201,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "单桩基础计算(&D)"
                gMenuItem(1, i) = "30202,1,2,dzjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' 30206 and 30203 take rows 45 and 46 and keep the same order as in 0, 13. Both
                ' carry szjc, so only the ID tells them apart.
                gMenuItem(0, i) = "十字交叉梁基础(&N)"
                gMenuItem(1, i) = "30206,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "十字交叉梁桩式基础(&Z)"
                gMenuItem(1, i) = "30203,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' 10002 and 30204 take rows 48 and 49, between separators at 47 and 50.
                gMenuItem(0, i) = "塔吊三附着计算(&C)"
                gMenuItem(1, i) = "10002,1,2,fzjs"
                i = i + 1

                gMenuItem(0, i) = "塔吊四附着计算(&F)"
                gMenuItem(1, i) = "30204,1,2,sfz"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' 100030, 100031 and 100033 take rows 51 to 53. The separator at row 54 ends the
                ' calculation part of the block.
                gMenuItem(0, i) = "塔吊稳定性验算(&Y)"
                gMenuItem(1, i) = "100030,1,2,wdx"
                i = i + 1

                gMenuItem(0, i) = "边坡桩基倾覆计算(&J)"
                gMenuItem(1, i) = "100031,1,2,zjcw"
                i = i + 1

                gMenuItem(0, i) = "格构柱稳定性计算(&J)"
                gMenuItem(1, i) = "100033,1,2,GGZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' The scheme entries take rows 55 to 59. This branch has no lifting group, so
                ' A11506 is the branch's last row.
                gMenuItem(0, i) = "天然基础(&S)"
                gMenuItem(1, i) = "A11502,1,2,TRJC"
                i = i + 1

                gMenuItem(0, i) = "桩与十字梁基础(&J)"
                gMenuItem(1, i) = "A11503,1,2,SZL"
                i = i + 1

                gMenuItem(0, i) = "四桩与承台基础(&Z)"
                gMenuItem(1, i) = "A11504,1,2,SZCT"
                i = i + 1

                gMenuItem(0, i) = "三桩与承台基础(&T)"
                gMenuItem(1, i) = "A11505,1,2,AZCT"
                i = i + 1

                ' i stays at 59 after this row. The array's second dimension must reach index 59
                ' for this branch.
                gMenuItem(0, i) = "单桩与承台基础(&D)"
                gMenuItem(1, i) = "A11506,1,2,DZCT"

            ' Formwork only. 11022, the support acceptance record, appears in this branch and no
            ' other.
            Case 9
                '一级菜单
                gMenuItem(0, i) = "模板(&M)"
                ' The branch writes eight rows, 0 to 7. It lists only the support calculations
                ' 10019, 10020 and 10021, the acceptance record 11022 and two schemes. The single
                ' separator at row 3 falls between 10020 and 10021.
                gMenuItem(1, i) = "a,1,1,1"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                ' This caption for 10020 drops the 落地式 prefix that the other branches use. The ID
                ' and group are the same as elsewhere.
                gMenuItem(0, i) = "板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "模板支架验收记录表(&S)"
                gMenuItem(1, i) = "11022,1,1,YSM"
                i = i + 1

                ' A11021 and A11606 take rows 6 and 7. No A11605 row follows, unlike the formwork
                ' blocks that list A11606.
                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模板方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"

            ' This is the longest branch that starts at row 0. Its groups run in this order: 0,
            ' 12, 13, 1, 2, 3, 22, 4, 5, 28, 27, 6, 7, 8, 9, 10, 11, 20, 21, 23, 24, 25, 26. The
            ' second dimension of gMenuItem has to reach its last row, or the write throws
            ' IndexOutOfRangeException.
            Case 10, 50
                ' Scaffolding fills rows 0 to 23 here. Together with the header this makes 24
                ' rows, three more than branch 8's 21, because 14006, 20036 and A11206 are added.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                ' 14006 and 20036 take rows 7 and 8, before the second separator at row 9. Only
                ' the 4 and 10, 50 branches list 14006. The 17 and 19 branches carry 20036 without
                ' it.
                gMenuItem(0, i) = "盘扣式钢管脚手架计算(&J)"
                gMenuItem(1, i) = "14006,1,0,PKJS"
                i = i + 1

                gMenuItem(0, i) = "爬架计算(&J)"
                gMenuItem(1, i) = "20036,1,0,PJJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "门式落地外架计算(&W)"
                gMenuItem(1, i) = "20041,1,0,MLDJ"
                i = i + 1

                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "格构式型钢井架计算(&J)"
                gMenuItem(1, i) = "20022,1,0,GGJJ"
                i = i + 1

                gMenuItem(0, i) = "竹木脚手架计算(&M)"
                gMenuItem(1, i) = "20031,1,0,MJSJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "扣件式钢管脚手架构造要求一(&G)"
                gMenuItem(1, i) = "20028,1,0,GZYQ"
                i = i + 1

                gMenuItem(0, i) = "扣件式钢管脚手架构造要求二(&K)"
                gMenuItem(1, i) = "20029,1,0,GZYK"
                i = i + 1

                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                ' A11206 at row 22 is written only in the 4 and 10, 50 branches. It pushes A11204
                ' to row 23.
                gMenuItem(0, i) = "碗扣式脚手架方案(&W)"
                gMenuItem(1, i) = "A11206,1,0,WKSJ"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"
                i = i + 1

                '加入碗扣脚手架菜单：
                gMenuItem(0, i) = "碗扣脚手架(&W)"
                ' The bowl-buckle block spans rows 24 to 28 and uses IDs 13001 to 13003. 13002 and
                ' 13003 share the fourth field WGZJ, so only their IDs tell them apart.
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                ' These three captions match those of 10019, 10020 and 10021 in the formwork block
                ' further down. The two sets of rows differ only in ID and third field, 12 here
                ' and 1 there.
                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "13001,1,12,WBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "13002,1,12,WGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "13003,1,12,WGZJ"
                i = i + 1

                '加入工具式脚手架菜单
                gMenuItem(0, i) = "工具式脚手架(&J)"
                ' Group 13 opens at row 29 and holds one entry, 14001, at row 30. No other branch
                ' writes group 13.
                gMenuItem(1, i) = "a,1,13,0"
                i = i + 1

                gMenuItem(0, i) = "附着式升降脚手架(&M)"
                gMenuItem(1, i) = "14001,1,13,FQSJ"
                '加入模板
                i = i + 1

                ' Formwork starts at row 31. Its 17 entries and three separators run to A11605 at
                ' row 51. Branches 4, 12, 16, 18, 19 and 142 list the same 17 entries with a
                ' fourth separator.
                gMenuItem(0, i) = "模板(&M)"
                gMenuItem(1, i) = "a,1,1,1"
                i = i + 1

                gMenuItem(0, i) = "中小断面柱模板计算(&D)"
                gMenuItem(1, i) = "100181,1,1,ZMM"
                i = i + 1

                gMenuItem(0, i) = "大断面柱模板计算(&Z)"
                gMenuItem(1, i) = "10016,1,1,ZK"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板计算(&L)"
                gMenuItem(1, i) = "10017,1,1,LZ"
                i = i + 1

                gMenuItem(0, i) = "大梁侧模板计算(&W)"
                gMenuItem(1, i) = "10034,1,1,DCZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "墙模板计算(&Q)"
                gMenuItem(1, i) = "100180,1,1,QZ"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "门式梁模板架计算(&S)"
                gMenuItem(1, i) = "20042,1,1,MLMB"
                i = i + 1

                gMenuItem(0, i) = "门式板模板架计算(&W)"
                gMenuItem(1, i) = "20043,1,1,MBMB"
                i = i + 1

                ' 10043 and 10042 take rows 45 and 46. They are filed in group 1 by their third
                ' field, the same as the formwork entries around them.
                gMenuItem(0, i) = "混凝土受冲切承载力计算(&C)"
                gMenuItem(1, i) = "10043,1,1,CQJS"
                i = i + 1

                gMenuItem(0, i) = "混凝土局部受压计算(&B)"
                gMenuItem(1, i) = "10042,1,1,JBSY"
                i = i + 1

                '钢木立柱计算
                gMenuItem(0, i) = "钢木立柱计算(&W)"
                gMenuItem(1, i) = "20044,1,1,GMLZ"
                i = i + 1

                '20045爬模螺栓孔壁承压计算
                gMenuItem(0, i) = "爬模螺栓孔壁承压计算(&W)"
                ' 20045 is the one entry with 0 in the second field where its neighbours have 1.
                ' Every branch that lists it gives it the same 0.
                gMenuItem(1, i) = "20045,0,1,PMKB"
                i = i + 1

                ' A11021, A11606 and A11605 take rows 49 to 51. A11605 is the last formwork row,
                ' so the tower-crane header that follows lands at row 52.
                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模块方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,1,XTPT"
                i = i + 1

                ' Tower-crane rows run from 52 to 73. There is no A11501, so A11502 at row 69 is
                ' the first scheme entry.
                gMenuItem(0, i) = "塔吊基础(&B)"
                gMenuItem(1, i) = "a,1,2,1"
                i = i + 1

                gMenuItem(0, i) = "天然基础计算(&S)"
                gMenuItem(1, i) = "10000,1,2,tsjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "矩形承台桩基础计算(&P)"
                gMenuItem(1, i) = "10001,1,2,zjc"
                i = i + 1

                gMenuItem(0, i) = "三桩基础计算(&B)"
                gMenuItem(1, i) = "30201,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "单桩基础计算(&D)"
                gMenuItem(1, i) = "30202,1,2,dzjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "十字交叉梁基础(&N)"
                gMenuItem(1, i) = "30206,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "十字交叉梁桩式基础(&Z)"
                gMenuItem(1, i) = "30203,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "塔吊三附着计算(&C)"
                gMenuItem(1, i) = "10002,1,2,fzjs"
                i = i + 1

                gMenuItem(0, i) = "塔吊四附着计算(&F)"
                gMenuItem(1, i) = "30204,1,2,sfz"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "塔吊稳定性验算(&Y)"
                gMenuItem(1, i) = "100030,1,2,wdx"
                i = i + 1

                gMenuItem(0, i) = "边坡桩基倾覆计算(&J)"
                gMenuItem(1, i) = "100031,1,2,zjcw"
                i = i + 1

                gMenuItem(0, i) = "格构柱稳定性计算(&J)"
                gMenuItem(1, i) = "100033,1,2,GGZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "天然基础(&S)"
                gMenuItem(1, i) = "A11502,1,2,TRJC"
                i = i + 1

                gMenuItem(0, i) = "桩与十字梁基础(&J)"
                gMenuItem(1, i) = "A11503,1,2,SZL"
                i = i + 1

                gMenuItem(0, i) = "四桩与承台基础(&Z)"
                gMenuItem(1, i) = "A11504,1,2,SZCT"
                i = i + 1

                gMenuItem(0, i) = "三桩与承台基础(&T)"
                gMenuItem(1, i) = "A11505,1,2,AZCT"
                i = i + 1

                gMenuItem(0, i) = "单桩与承台基础(&D)"
                gMenuItem(1, i) = "A11506,1,2,DZCT"
                i = i + 1

                '结构吊装
                gMenuItem(0, i) = "结构吊装(&G)"
                ' Lifting runs from row 74 to row 84. This block has three separators. The extra
                ' one, at row 81, falls between 10094 and 10095. The 0, 13, 4 and 144 blocks have
                ' two separators, so their A11401 sits one row closer to the header.
                gMenuItem(1, i) = "a,1,3,1"
                i = i + 1

                gMenuItem(0, i) = "吊绳计算(&Z)"
                gMenuItem(1, i) = "10090,1,3,DSJS"
                i = i + 1

                gMenuItem(0, i) = "吊装工具计算(&G)"
                gMenuItem(1, i) = "10091,1,3,DGJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                gMenuItem(0, i) = "滑车和滑车组计算(&H)"
                gMenuItem(1, i) = "10092,1,3,HCJS"
                i = i + 1

                gMenuItem(0, i) = "卷扬机牵引力及锚固压重计算(&H)"
                gMenuItem(1, i) = "10093,1,3,JSJ"
                i = i + 1

                gMenuItem(0, i) = "锚碇计算(&H)"
                gMenuItem(1, i) = "10094,1,3,MDJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                gMenuItem(0, i) = "柱绑扎吊点位置计算(&H)"
                gMenuItem(1, i) = "10095,1,3,DDWZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                ' A11401 at row 84 closes the lifting block. The increment after it lets group 22
                ' open at row 85.
                gMenuItem(0, i) = "龙门式型钢架方案(&Y)"
                gMenuItem(1, i) = "A11401,1,3,LMS"
                i = i + 1

                '异型梁
                gMenuItem(0, i) = "异型梁(&Y)"
                ' Group 22 takes rows 85 and 86 and sits between groups 3 and 4. Group numbers do
                ' not follow row order, so code that walks the rows cannot assume ascending
                ' groups.
                gMenuItem(1, i) = "a,1,22,0"
                i = i + 1

                gMenuItem(0, i) = "箱型梁及支撑计算(&B)"
                gMenuItem(1, i) = "S11301,1,22,XLZC"
                i = i + 1

                '大体积混凝土
                gMenuItem(0, i) = "大体积混凝土(&G)"
                ' Mass concrete fills rows 87 to 95, with one separator at row 91 after the three
                ' crack-control calculations 100040 to 100042.
                gMenuItem(1, i) = "a,1,4,0"
                i = i + 1

                gMenuItem(0, i) = "自约束裂缝控制计算(&C)"
                gMenuItem(1, i) = "100040,1,4,lfkz"
                i = i + 1

                gMenuItem(0, i) = "浇筑前裂缝控制计算(&Q)"
                gMenuItem(1, i) = "100041,1,4,jzq"
                i = i + 1

                gMenuItem(0, i) = "浇筑后裂缝控制计算(&H)"
                gMenuItem(1, i) = "100042,1,4,jzh"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,4"
                i = i + 1

                gMenuItem(0, i) = "裂缝控制方法(&M)"
                gMenuItem(1, i) = "100043,1,4,lff"
                i = i + 1

                gMenuItem(0, i) = "温度控制计算(&T)"
                gMenuItem(1, i) = "10005,1,4,wdkz"
                i = i + 1

                gMenuItem(0, i) = "伸缩缝间距(&S)"
                gMenuItem(1, i) = "10006,1,4,csf"
                i = i + 1

                gMenuItem(0, i) = "结构位移值计算(&U)"
                gMenuItem(1, i) = "10007,1,4,jgwy"
                i = i + 1

                '混凝土
                gMenuItem(0, i) = "混凝土(&C)"
                ' Concrete fills rows 96 to 100. The separator at row 98 splits 10008 off from
                ' 10014 and 10015.
                gMenuItem(1, i) = "a,1,5,0"
                i = i + 1

                gMenuItem(0, i) = "普通水泥混凝土配合比(&G)"
                gMenuItem(1, i) = "10008,1,5,pt"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,5"
                i = i + 1

                gMenuItem(0, i) = "混凝土泵送(&B)"
                gMenuItem(1, i) = "10014,1,5,bs"
                i = i + 1

                gMenuItem(0, i) = "投料量计算(&W)"
                gMenuItem(1, i) = "10015,1,5,tll"
                i = i + 1

                '爆破
                gMenuItem(0, i) = "爆破(&B)"
                ' Blasting group 28 takes rows 101 to 105, before slope group 27 at rows 106 to
                ' 110. Branch 200 writes 27 before 28, so the two groups swap places between
                ' editions.
                gMenuItem(1, i) = "a,1,28,0"
                i = i + 1

                gMenuItem(0, i) = "常用爆破计算一(&Y)"
                gMenuItem(1, i) = "S10701,1,28,BPJ1"
                i = i + 1

                gMenuItem(0, i) = "常用爆破计算二(&E)"
                gMenuItem(1, i) = "S10702,1,28,BPJ2"
                i = i + 1

                gMenuItem(0, i) = "控制爆破计算(&K)"
                gMenuItem(1, i) = "S10703,1,28,KZBP"
                i = i + 1

                gMenuItem(0, i) = "爆破安全计算(&A)"
                gMenuItem(1, i) = "S10704,1,28,BPAQ"
                i = i + 1

                '边坡
                gMenuItem(0, i) = "边坡(&L)"
                gMenuItem(1, i) = "a,1,27,0"
                i = i + 1

                gMenuItem(0, i) = "平面滑动法边坡稳定性计算(&P)"
                gMenuItem(1, i) = "S10601,1,27,PHBP"
                i = i + 1

                gMenuItem(0, i) = "折线滑动法边坡稳定性计算(&Z)"
                gMenuItem(1, i) = "S10603,1,27,ZHBP"
                i = i + 1

                gMenuItem(0, i) = "预应力锚杆设计计算(&Y)"
                gMenuItem(1, i) = "S10604,1,27,YMBP"
                i = i + 1

                gMenuItem(0, i) = "岩石锚喷支护设计计算(&P)"
                gMenuItem(1, i) = "S10605,1,27,MZBP"
                i = i + 1

                '降排水
                gMenuItem(0, i) = "降排水(&P)"
                ' Dewatering fills rows 111 to 118. It has separators at rows 114 and 117, one
                ' more than the branch 2 block, which goes from 10023 to 10024 without a break.
                gMenuItem(1, i) = "a,1,6,1"
                i = i + 1

                gMenuItem(0, i) = "基坑涌水量计算(&Y)"
                gMenuItem(1, i) = "10022,1,6,YSL"
                i = i + 1

                gMenuItem(0, i) = "降水井数量计算(&J)"
                gMenuItem(1, i) = "10023,1,6,JSJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,6"
                i = i + 1

                gMenuItem(0, i) = "过滤器长度计算(&G)"
                ' 10024 and 10025 take rows 115 and 116 and share GLQ as their fourth field. Only
                ' their IDs tell them apart.
                gMenuItem(1, i) = "10024,1,6,GLQ"
                i = i + 1

                gMenuItem(0, i) = "水位降深计算(&S)"
                gMenuItem(1, i) = "10025,1,6,GLQ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,6"
                i = i + 1

                gMenuItem(0, i) = "轻型井点降水(&J)"
                gMenuItem(1, i) = "A11306,1,6,qxjs"
                i = i + 1

                '临时设施(&L)
                gMenuItem(0, i) = "临时设施(&L)"
                ' Temporary facilities fill rows 119 to 126, with the one separator at row 121
                ' after 10027.
                gMenuItem(1, i) = "a,1,7,0"
                i = i + 1

                gMenuItem(0, i) = "工地临时供水计算(&S)"
                gMenuItem(1, i) = "10027,1,7,LSGS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,7"
                i = i + 1
                gMenuItem(0, i) = "供水管径计算(&G)"
                gMenuItem(1, i) = "10061,1,7,GJJS"
                i = i + 1

                gMenuItem(0, i) = "工地材料储备计算(&C)"
                gMenuItem(1, i) = "10062,1,7,CBL"
                i = i + 1

                gMenuItem(0, i) = "工地临时供热计算(&R)"
                gMenuItem(1, i) = "10063,1,7,GSL"
                i = i + 1

                '隧道供风供水计算
                gMenuItem(0, i) = "隧道供风供水计算(&F)"
                gMenuItem(1, i) = "S10801,1,7,GFJS"
                i = i + 1
                '隧道供电照明计算
                gMenuItem(0, i) = "隧道供电照明计算(&D)"
                gMenuItem(1, i) = "S10802,1,7,ZMJS"
                ' The rebar support group is the only group-8 block in this branch and holds one
                ' entry, 10028.
                i = i + 1

                gMenuItem(0, i) = "钢筋支架计算(&G)"
                gMenuItem(1, i) = "a,1,8,0"
                i = i + 1

                gMenuItem(0, i) = "钢筋支架计算(&Z)"
                gMenuItem(1, i) = "10028,1,8,GJZJ"
                i = i + 1

                gMenuItem(0, i) = "附录(&F)"
                ' The appendix, group 9, spans rows 129 to 142, with separators at rows 132 and
                ' 137.
                gMenuItem(1, i) = "a,1,9,0"
                i = i + 1

                ' 10032 is written before 10031 at rows 130 and 131. As elsewhere, the order of
                ' these assignments, not the ID order, sets the row order.
                gMenuItem(0, i) = "钢结构强度和稳定性计算(&J)"
                gMenuItem(1, i) = "10032,1,9,GJGW"
                i = i + 1

                gMenuItem(0, i) = "钢结构连接计算(&L)"
                gMenuItem(1, i) = "10031,1,9,GJGL"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,9"
                i = i + 1

                gMenuItem(0, i) = "热轧普通槽钢(&C)"
                gMenuItem(1, i) = "10029,1,9,PTCG"
                i = i + 1

                gMenuItem(0, i) = "热轧普通工字钢(&G)"
                gMenuItem(1, i) = "10030,1,9,PTGG"
                i = i + 1

                gMenuItem(0, i) = "热轧等边角钢(&J)"
                gMenuItem(1, i) = "10033,1,9,DBJG"
                i = i + 1

                gMenuItem(0, i) = "螺栓有效面积(&M)"
                gMenuItem(1, i) = "10041,1,9,LSMJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,9"
                i = i + 1

                ' The reference tables 10035 to 10040 take rows 138 to 142 after the separator at
                ' row 137.
                gMenuItem(0, i) = "钢丝绳参数表(&S)"
                gMenuItem(1, i) = "10035,1,9,GSS"
                i = i + 1

                gMenuItem(0, i) = "混凝土结构计算参数表(&H)"
                gMenuItem(1, i) = "10036,1,9,HLT"
                i = i + 1

                gMenuItem(0, i) = "木结构计算参数表(&W)"
                gMenuItem(1, i) = "10037,1,9,MJG"
                i = i + 1

                gMenuItem(0, i) = "钢结构计算参数表(&N)"
                gMenuItem(1, i) = "10038,1,9,GJG"
                i = i + 1

                gMenuItem(0, i) = "钢管截面特征(&N)"
                gMenuItem(1, i) = "10040,1,9,GGJM"
                i = i + 1

                gMenuItem(0, i) = "基坑施工方案(&T)"
                ' The scheme and demonstration headers, groups 10 and 11, are the only "a" rows
                ' with 2 in the second field. All other group rows have 1 there.
                gMenuItem(1, i) = "a,2,10,1"
                i = i + 1

                ' The scheme entries A11101 to A11109 of group 10 take rows 144 to 148 under the
                ' header at row 143. The A numbers skip values, so the IDs are not consecutive.
                gMenuItem(0, i) = "地下连续墙(&L)"
                gMenuItem(1, i) = "A11101,1,10,LXQ"
                i = i + 1

                gMenuItem(0, i) = "土钉墙方案(&T)"
                gMenuItem(1, i) = "A11103,1,10,TDQ"
                i = i + 1

                gMenuItem(0, i) = "钢板桩方案(&G)"
                gMenuItem(1, i) = "A11107,1,10,GBZ"
                i = i + 1

                gMenuItem(0, i) = "钢支撑安装施工方案(&G)"
                gMenuItem(1, i) = "A11108,1,10,GZC"
                i = i + 1

                gMenuItem(0, i) = "土层锚杆施工方案(&Y)"
                gMenuItem(1, i) = "A11109,1,10,YYL"
                i = i + 1

                '施工工艺演示
                gMenuItem(0, i) = "施工工艺演示(&T)"
                gMenuItem(1, i) = "a,2,11,1"
                i = i + 1

                gMenuItem(0, i) = "落地架施工(&G)"
                gMenuItem(1, i) = "A11701,1,11,JSJ"
                i = i + 1

                gMenuItem(0, i) = "混凝土墙施工(&Q)"
                gMenuItem(1, i) = "A11702,1,11,HNTQ"
                i = i + 1

                gMenuItem(0, i) = "混凝土柱施工(&Z)"
                gMenuItem(1, i) = "A11703,1,11,HNTZ"
                i = i + 1

                ' Group 20 takes rows 153 and 154, with the single entry S11101.
                gMenuItem(0, i) = "顶管工程(&D)"
                gMenuItem(1, i) = "a,1,20,0"
                i = i + 1

                gMenuItem(0, i) = "顶管计算(&B)"
                gMenuItem(1, i) = "S11101,1,20,DGJS"
                i = i + 1

                ' Group 21 spans rows 155 to 162. S11202 and S11205 share CJXC, so those two rows
                ' differ only in ID and caption.
                gMenuItem(0, i) = "沉井工程(&C)"
                gMenuItem(1, i) = "a,1,21,0"
                i = i + 1

                gMenuItem(0, i) = "沉井垫木和砂垫层计算(&B)"
                gMenuItem(1, i) = "S11201,1,21,CJDM"
                i = i + 1

                gMenuItem(0, i) = "沉井下沉验算(&B)"
                gMenuItem(1, i) = "S11202,1,21,CJXC"
                i = i + 1

                gMenuItem(0, i) = "沉井井壁强度验算(&B)"
                gMenuItem(1, i) = "S11203,1,21,CJJB"
                i = i + 1

                gMenuItem(0, i) = "沉井渗透水量计算(&B)"
                gMenuItem(1, i) = "S11204,1,21,CJST"
                i = i + 1

                gMenuItem(0, i) = "沉井下沉稳定性验算(&B)"
                gMenuItem(1, i) = "S11205,1,21,CJXC"
                i = i + 1

                gMenuItem(0, i) = "沉井抗浮稳定性验算(&B)"
                gMenuItem(1, i) = "S11207,1,21,CJKF"
                i = i + 1

                gMenuItem(0, i) = "地基承载力验算(&B)"
                gMenuItem(1, i) = "S11208,1,21,CJDJ"
                i = i + 1

                ' Group 23 takes rows 163 to 166, and group 24 follows at rows 167 to 169.
                gMenuItem(0, i) = "临时围堰工程(&L)"
                gMenuItem(1, i) = "a,1,23,0"
                i = i + 1

                gMenuItem(0, i) = "单壁板桩墙围堰计算(&B)"
                gMenuItem(1, i) = "S10101,1,23,DBWY"
                i = i + 1

                gMenuItem(0, i) = "土和块石防水围堰计算(&B)"
                gMenuItem(1, i) = "S10104,1,23,TSWY"
                i = i + 1

                gMenuItem(0, i) = "连环格仓式防水围堰计算(&B)"
                gMenuItem(1, i) = "S10105,1,23,GCWY"
                i = i + 1

                gMenuItem(0, i) = "承重架设计工程(&C)"
                gMenuItem(1, i) = "a,1,24,0"
                i = i + 1

                gMenuItem(0, i) = "梁式桥型钢架立柱计算(&J)"
                gMenuItem(1, i) = "S10304,1,24,LXZJ"
                i = i + 1

                gMenuItem(0, i) = "梁式桥钢桁架立柱计算(&H)"
                gMenuItem(1, i) = "S10305,1,24,LHZJ"
                i = i + 1

                ' Group 25 spans rows 170 to 174 with four cable calculations, S10401 to S10404.
                gMenuItem(0, i) = "缆索吊装工程(&L)"
                gMenuItem(1, i) = "a,1,25,0"
                i = i + 1

                gMenuItem(0, i) = "主索计算(&Z)"
                gMenuItem(1, i) = "S10401,1,25,ZSJS"
                i = i + 1

                gMenuItem(0, i) = "扣索计算(&K)"
                gMenuItem(1, i) = "S10402,1,25,KSJS"
                i = i + 1

                gMenuItem(0, i) = "牵引索计算(&Q)"
                gMenuItem(1, i) = "S10403,1,25,QYJS"
                i = i + 1

                gMenuItem(0, i) = "起重索计算(&Q)"
                gMenuItem(1, i) = "S10404,1,25,QZJS"
                i = i + 1

                ' Group 26 takes rows 175 to 177. S10502 at row 177 is the last row of the branch,
                ' which writes 178 rows in all. The second dimension of gMenuItem must therefore
                ' allow index 177.
                gMenuItem(0, i) = "基础沉降工程(&J)"
                gMenuItem(1, i) = "a,1,26,0"
                i = i + 1

                gMenuItem(0, i) = "天然基础沉降计算(&T)"
                gMenuItem(1, i) = "S10501,1,26,TJCJ"
                i = i + 1

                gMenuItem(0, i) = "桩基础沉降计算(&Z)"
                gMenuItem(1, i) = "S10502,1,26,ZJCJ"
                ' Unlike most branches, this one advances i past its last row. This makes no
                ' difference, since i is not read again.
                i = i + 1

            ' Dewatering only. The fourth field of the header is 0, where the dewatering headers
            ' in the other branches have 1.
            Case 2
                '降排水
                gMenuItem(0, i) = "降排水(&P)"
                ' This branch writes seven rows, 0 to 6. Its single separator is at row 5, before
                ' A11306.
                gMenuItem(1, i) = "a,1,6,0"
                i = i + 1

                gMenuItem(0, i) = "基坑涌水量计算(&Y)"
                gMenuItem(1, i) = "10022,1,6,YSL"
                i = i + 1

                gMenuItem(0, i) = "降水井数量计算(&J)"
                gMenuItem(1, i) = "10023,1,6,JSJ"
                i = i + 1

                gMenuItem(0, i) = "过滤器长度计算(&G)"
                gMenuItem(1, i) = "10024,1,6,GLQ"
                i = i + 1

                gMenuItem(0, i) = "水位降深计算(&S)"
                gMenuItem(1, i) = "10025,1,6,GLQ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,6"
                i = i + 1

                gMenuItem(0, i) = "轻型井点降水(&J)"
                gMenuItem(1, i) = "A11306,1,6,qxjs"

            ' Scaffolding block only, with the three support calculations moved into it and no
            ' formwork group.
            Case 3, 5
                ' This branch writes 21 rows, 0 to 20, all with group 0 in the third field.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                ' 20041, 20022 and 20031 are absent here. The two loading platforms therefore
                ' follow the separator at row 7 directly, at rows 8 and 9.
                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                ' This edition puts the three support calculations 10021, 10020 and 10019 in the
                ' scaffolding block with group 0. The other editions file the same IDs under
                ' formwork with 1, so one ID can carry different group numbers from edition to
                ' edition.
                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,0,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,0,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,0,MBZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                ' 20028 and 20029 take rows 15 and 16, after the separator at row 14 that closes
                ' the support-calculation section.
                gMenuItem(0, i) = "扣件式钢管脚手架构造要求一(&G)"
                gMenuItem(1, i) = "20028,1,0,GZYQ"
                i = i + 1

                gMenuItem(0, i) = "扣件式钢管脚手架构造要求二(&K)"
                gMenuItem(1, i) = "20029,1,0,GZYK"
                i = i + 1

                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                ' A11204 at row 20 is the branch's last row. i is not advanced past it.
                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"

            ' Close to the 10, 50 list, but without groups 13 and 20 to 26. It adds A11501 to the
            ' tower-crane block, which only this branch and 143 list.
            Case 4
                ' This branch writes 152 rows, 0 to 151. Its scaffolding rows 0 to 23 match the
                ' 10, 50 branch row for row.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                gMenuItem(0, i) = "盘扣式钢管脚手架计算(&J)"
                gMenuItem(1, i) = "14006,1,0,PKJS"
                i = i + 1

                gMenuItem(0, i) = "爬架计算(&J)"
                gMenuItem(1, i) = "20036,1,0,PJJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "门式落地外架计算(&W)"
                gMenuItem(1, i) = "20041,1,0,MLDJ"
                i = i + 1

                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "格构式型钢井架计算(&J)"
                gMenuItem(1, i) = "20022,1,0,GGJJ"
                i = i + 1

                gMenuItem(0, i) = "竹木脚手架计算(&M)"
                gMenuItem(1, i) = "20031,1,0,MJSJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "扣件式钢管脚手架构造要求一(&G)"
                gMenuItem(1, i) = "20028,1,0,GZYQ"
                i = i + 1

                gMenuItem(0, i) = "扣件式钢管脚手架构造要求二(&K)"
                gMenuItem(1, i) = "20029,1,0,GZYK"
                i = i + 1

                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                gMenuItem(0, i) = "碗扣式脚手架方案(&W)"
                gMenuItem(1, i) = "A11206,1,0,WKSJ"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"
                '加入碗扣脚手架菜单：
                i = i + 1
                ' The increment just above belongs to the A11204 row, even though it sits under
                ' the comment. Removing it along with the comment would make this header overwrite
                ' that row. The same layout recurs at the bowl-buckle and formwork headers of the
                ' 11, 16, 17 and 19 branches.
                gMenuItem(0, i) = "碗扣脚手架(&W)"
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                ' Bowl-buckle rows 24 to 28 match those of 10, 50. Since no tool group follows
                ' here, the formwork header goes to row 29 instead of 31.
                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "13001,1,12,WBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "13002,1,12,WGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "13003,1,12,WGZJ"
                '加入模板
                i = i + 1
                ' Formwork runs from row 29 to A11605 at row 50. It has four separators, at rows
                ' 32, 35, 38 and 41.
                gMenuItem(0, i) = "模板(&M)"
                gMenuItem(1, i) = "a,1,1,1"
                i = i + 1

                gMenuItem(0, i) = "中小断面柱模板计算(&D)"
                gMenuItem(1, i) = "100181,1,1,ZMM"
                i = i + 1

                gMenuItem(0, i) = "大断面柱模板计算(&Z)"
                gMenuItem(1, i) = "10016,1,1,ZK"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板计算(&L)"
                gMenuItem(1, i) = "10017,1,1,LZ"
                i = i + 1

                gMenuItem(0, i) = "大梁侧模板计算(&W)"
                gMenuItem(1, i) = "10034,1,1,DCZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "墙模板计算(&Q)"
                gMenuItem(1, i) = "100180,1,1,QZ"
                i = i + 1

                ' 10019 at row 37 is followed by a separator at row 38, which sets 10020 and 10021
                ' apart in their own section at rows 39 and 40.
                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "门式梁模板架计算(&S)"
                gMenuItem(1, i) = "20042,1,1,MLMB"
                i = i + 1

                gMenuItem(0, i) = "门式板模板架计算(&W)"
                gMenuItem(1, i) = "20043,1,1,MBMB"
                i = i + 1

                gMenuItem(0, i) = "混凝土受冲切承载力计算(&C)"
                gMenuItem(1, i) = "10043,1,1,CQJS"
                i = i + 1

                gMenuItem(0, i) = "混凝土局部受压计算(&B)"
                gMenuItem(1, i) = "10042,1,1,JBSY"
                i = i + 1

                '钢木立柱计算
                gMenuItem(0, i) = "钢木立柱计算(&W)"
                gMenuItem(1, i) = "20044,1,1,GMLZ"
                i = i + 1

                '20045爬模螺栓孔壁承压计算
                gMenuItem(0, i) = "爬模螺栓孔壁承压计算(&W)"
                gMenuItem(1, i) = "20045,0,1,PMKB"
                i = i + 1

                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模块方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,1,XTPT"
                i = i + 1

                ' The tower-crane block spans rows 51 to 73. A11501 at row 68 adds one row. The
                ' missing tool group saves two and the extra formwork separator adds one, so
                ' A11506 lands at row 73, the same row as in 10, 50.
                gMenuItem(0, i) = "塔吊基础(&B)"
                gMenuItem(1, i) = "a,1,2,1"
                i = i + 1

                gMenuItem(0, i) = "天然基础计算(&S)"
                gMenuItem(1, i) = "10000,1,2,tsjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "矩形承台桩基础计算(&P)"
                gMenuItem(1, i) = "10001,1,2,zjc"
                i = i + 1

                gMenuItem(0, i) = "三桩基础计算(&B)"
                gMenuItem(1, i) = "30201,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "单桩基础计算(&D)"
                gMenuItem(1, i) = "30202,1,2,dzjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "十字交叉梁基础(&N)"
                gMenuItem(1, i) = "30206,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "十字交叉梁桩式基础(&Z)"
                gMenuItem(1, i) = "30203,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "塔吊三附着计算(&C)"
                gMenuItem(1, i) = "10002,1,2,fzjs"
                i = i + 1

                gMenuItem(0, i) = "塔吊四附着计算(&F)"
                gMenuItem(1, i) = "30204,1,2,sfz"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "塔吊稳定性验算(&Y)"
                gMenuItem(1, i) = "100030,1,2,wdx"
                i = i + 1

                gMenuItem(0, i) = "边坡桩基倾覆计算(&J)"
                gMenuItem(1, i) = "100031,1,2,zjcw"
                i = i + 1

                gMenuItem(0, i) = "格构柱稳定性计算(&J)"
                gMenuItem(1, i) = "100033,1,2,GGZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                ' A11501 heads the scheme entries of this block. The 0, 13, 8 and 10, 50 branches
                ' start that part at A11502.
                gMenuItem(0, i) = "梁板式基础(&L)"
                gMenuItem(1, i) = "A11501,1,2,LBS"
                i = i + 1

                gMenuItem(0, i) = "天然基础(&S)"
                gMenuItem(1, i) = "A11502,1,2,TRJC"
                i = i + 1

                gMenuItem(0, i) = "桩与十字梁基础(&J)"
                gMenuItem(1, i) = "A11503,1,2,SZL"
                i = i + 1

                gMenuItem(0, i) = "四桩与承台基础(&Z)"
                gMenuItem(1, i) = "A11504,1,2,SZCT"
                i = i + 1

                gMenuItem(0, i) = "三桩与承台基础(&T)"
                gMenuItem(1, i) = "A11505,1,2,AZCT"
                i = i + 1

                gMenuItem(0, i) = "单桩与承台基础(&D)"
                gMenuItem(1, i) = "A11506,1,2,DZCT"
                i = i + 1

                '结构吊装
                gMenuItem(0, i) = "结构吊装(&G)"
                ' Lifting runs from row 74 to row 83. There is no separator between 10094 and
                ' 10095, so A11401 sits at row 83, one row earlier than in 10, 50.
                gMenuItem(1, i) = "a,1,3,1"
                i = i + 1

                gMenuItem(0, i) = "吊绳计算(&Z)"
                gMenuItem(1, i) = "10090,1,3,DSJS"
                i = i + 1

                gMenuItem(0, i) = "吊装工具计算(&G)"
                gMenuItem(1, i) = "10091,1,3,DGJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                gMenuItem(0, i) = "滑车和滑车组计算(&H)"
                gMenuItem(1, i) = "10092,1,3,HCJS"
                i = i + 1

                gMenuItem(0, i) = "卷扬机牵引力及锚固压重计算(&H)"
                gMenuItem(1, i) = "10093,1,3,JSJ"
                i = i + 1

                gMenuItem(0, i) = "锚碇计算(&H)"
                gMenuItem(1, i) = "10094,1,3,MDJS"
                i = i + 1

                gMenuItem(0, i) = "柱绑扎吊点位置计算(&H)"
                gMenuItem(1, i) = "10095,1,3,DDWZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                gMenuItem(0, i) = "龙门式型钢架方案(&Y)"
                gMenuItem(1, i) = "A11401,1,3,LMS"
                i = i + 1

                '异型梁
                gMenuItem(0, i) = "异型梁(&Y)"
                ' From group 22 onward every group is one row earlier than in 10, 50. Group 22
                ' starts at row 84 and the appendix at row 128.
                gMenuItem(1, i) = "a,1,22,0"
                i = i + 1

                gMenuItem(0, i) = "箱型梁及支撑计算(&B)"
                gMenuItem(1, i) = "S11301,1,22,XLZC"
                i = i + 1

                '大体积混凝土
                gMenuItem(0, i) = "大体积混凝土(&G)"
                gMenuItem(1, i) = "a,1,4,0"
                i = i + 1

                gMenuItem(0, i) = "自约束裂缝控制计算(&C)"
                gMenuItem(1, i) = "100040,1,4,lfkz"
                i = i + 1

                gMenuItem(0, i) = "浇筑前裂缝控制计算(&Q)"
                gMenuItem(1, i) = "100041,1,4,jzq"
                i = i + 1

                gMenuItem(0, i) = "浇筑后裂缝控制计算(&H)"
                gMenuItem(1, i) = "100042,1,4,jzh"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,4"
                i = i + 1

                gMenuItem(0, i) = "裂缝控制方法(&M)"
                gMenuItem(1, i) = "100043,1,4,lff"
                i = i + 1

                gMenuItem(0, i) = "温度控制计算(&T)"
                gMenuItem(1, i) = "10005,1,4,wdkz"
                i = i + 1

                gMenuItem(0, i) = "伸缩缝间距(&S)"
                gMenuItem(1, i) = "10006,1,4,csf"
                i = i + 1

                gMenuItem(0, i) = "结构位移值计算(&U)"
                gMenuItem(1, i) = "10007,1,4,jgwy"
                i = i + 1

                '混凝土
                gMenuItem(0, i) = "混凝土(&C)"
                gMenuItem(1, i) = "a,1,5,0"
                i = i + 1

                gMenuItem(0, i) = "普通水泥混凝土配合比(&G)"
                gMenuItem(1, i) = "10008,1,5,pt"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,5"
                i = i + 1

                gMenuItem(0, i) = "混凝土泵送(&B)"
                gMenuItem(1, i) = "10014,1,5,bs"
                i = i + 1

                gMenuItem(0, i) = "投料量计算(&W)"
                gMenuItem(1, i) = "10015,1,5,tll"
                i = i + 1

                '爆破
                gMenuItem(0, i) = "爆破(&B)"
                gMenuItem(1, i) = "a,1,28,0"
                i = i + 1

                gMenuItem(0, i) = "常用爆破计算一(&Y)"
                gMenuItem(1, i) = "S10701,1,28,BPJ1"
                i = i + 1

                gMenuItem(0, i) = "常用爆破计算二(&E)"
                gMenuItem(1, i) = "S10702,1,28,BPJ2"
                i = i + 1

                gMenuItem(0, i) = "控制爆破计算(&K)"
                gMenuItem(1, i) = "S10703,1,28,KZBP"
                i = i + 1

                gMenuItem(0, i) = "爆破安全计算(&A)"
                gMenuItem(1, i) = "S10704,1,28,BPAQ"
                i = i + 1

                '边坡
                gMenuItem(0, i) = "边坡(&L)"
                gMenuItem(1, i) = "a,1,27,0"
                i = i + 1

                gMenuItem(0, i) = "平面滑动法边坡稳定性计算(&P)"
                gMenuItem(1, i) = "S10601,1,27,PHBP"
                i = i + 1

                gMenuItem(0, i) = "折线滑动法边坡稳定性计算(&Z)"
                gMenuItem(1, i) = "S10603,1,27,ZHBP"
                i = i + 1

                gMenuItem(0, i) = "预应力锚杆设计计算(&Y)"
                gMenuItem(1, i) = "S10604,1,27,YMBP"
                i = i + 1

                gMenuItem(0, i) = "岩石锚喷支护设计计算(&P)"
                gMenuItem(1, i) = "S10605,1,27,MZBP"
                i = i + 1

                '降排水
                gMenuItem(0, i) = "降排水(&P)"
                ' Dewatering takes rows 110 to 117, with the same two separators and header fields
                ' as the 10, 50 block.
                gMenuItem(1, i) = "a,1,6,1"
                i = i + 1

                gMenuItem(0, i) = "基坑涌水量计算(&Y)"
                gMenuItem(1, i) = "10022,1,6,YSL"
                i = i + 1

                gMenuItem(0, i) = "降水井数量计算(&J)"
                gMenuItem(1, i) = "10023,1,6,JSJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,6"
                i = i + 1

                gMenuItem(0, i) = "过滤器长度计算(&G)"
                gMenuItem(1, i) = "10024,1,6,GLQ"
                i = i + 1

                gMenuItem(0, i) = "水位降深计算(&S)"
                gMenuItem(1, i) = "10025,1,6,GLQ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,6"
                i = i + 1

                gMenuItem(0, i) = "轻型井点降水(&J)"
                gMenuItem(1, i) = "A11306,1,6,qxjs"
                i = i + 1

                '临时设施(&L)
                gMenuItem(0, i) = "临时设施(&L)"
                ' Temporary facilities take rows 118 to 125 and include both tunnel entries under
                ' group 7.
                gMenuItem(1, i) = "a,1,7,0"
                i = i + 1

                gMenuItem(0, i) = "工地临时供水计算(&S)"
                gMenuItem(1, i) = "10027,1,7,LSGS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,7"
                i = i + 1
                gMenuItem(0, i) = "供水管径计算(&G)"
                gMenuItem(1, i) = "10061,1,7,GJJS"
                i = i + 1

                gMenuItem(0, i) = "工地材料储备计算(&C)"
                gMenuItem(1, i) = "10062,1,7,CBL"
                i = i + 1

                gMenuItem(0, i) = "工地临时供热计算(&R)"
                gMenuItem(1, i) = "10063,1,7,GSL"
                i = i + 1

                '隧道供风供水计算
                gMenuItem(0, i) = "隧道供风供水计算(&F)"
                gMenuItem(1, i) = "S10801,1,7,GFJS"
                i = i + 1
                '隧道供电照明计算
                gMenuItem(0, i) = "隧道供电照明计算(&D)"
                gMenuItem(1, i) = "S10802,1,7,ZMJS"
                i = i + 1

                gMenuItem(0, i) = "钢筋支架计算(&G)"
                gMenuItem(1, i) = "a,1,8,0"
                i = i + 1

                gMenuItem(0, i) = "钢筋支架计算(&Z)"
                gMenuItem(1, i) = "10028,1,8,GJZJ"
                i = i + 1

                ' The appendix spans rows 128 to 141, group 10 rows 142 to 147 and group 11 rows
                ' 148 to 151.
                gMenuItem(0, i) = "附录(&F)"
                gMenuItem(1, i) = "a,1,9,0"
                i = i + 1

                gMenuItem(0, i) = "钢结构强度和稳定性计算(&J)"
                gMenuItem(1, i) = "10032,1,9,GJGW"
                i = i + 1

                gMenuItem(0, i) = "钢结构连接计算(&L)"
                gMenuItem(1, i) = "10031,1,9,GJGL"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,9"
                i = i + 1

                gMenuItem(0, i) = "热轧普通槽钢(&C)"
                gMenuItem(1, i) = "10029,1,9,PTCG"
                i = i + 1

                gMenuItem(0, i) = "热轧普通工字钢(&G)"
                gMenuItem(1, i) = "10030,1,9,PTGG"
                i = i + 1

                gMenuItem(0, i) = "热轧等边角钢(&J)"
                gMenuItem(1, i) = "10033,1,9,DBJG"
                i = i + 1

                gMenuItem(0, i) = "螺栓有效面积(&M)"
                gMenuItem(1, i) = "10041,1,9,LSMJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,9"
                i = i + 1

                gMenuItem(0, i) = "钢丝绳参数表(&S)"
                gMenuItem(1, i) = "10035,1,9,GSS"
                i = i + 1

                gMenuItem(0, i) = "混凝土结构计算参数表(&H)"
                gMenuItem(1, i) = "10036,1,9,HLT"
                i = i + 1

                gMenuItem(0, i) = "木结构计算参数表(&W)"
                gMenuItem(1, i) = "10037,1,9,MJG"
                i = i + 1

                gMenuItem(0, i) = "钢结构计算参数表(&N)"
                gMenuItem(1, i) = "10038,1,9,GJG"
                i = i + 1

                gMenuItem(0, i) = "钢管截面特征(&N)"
                gMenuItem(1, i) = "10040,1,9,GGJM"
                i = i + 1

                gMenuItem(0, i) = "基坑施工方案(&T)"
                gMenuItem(1, i) = "a,2,10,1"
                i = i + 1

                gMenuItem(0, i) = "地下连续墙(&L)"
                gMenuItem(1, i) = "A11101,1,10,LXQ"
                i = i + 1

                gMenuItem(0, i) = "土钉墙方案(&T)"
                gMenuItem(1, i) = "A11103,1,10,TDQ"
                i = i + 1

                gMenuItem(0, i) = "钢板桩方案(&G)"
                gMenuItem(1, i) = "A11107,1,10,GBZ"
                i = i + 1

                gMenuItem(0, i) = "钢支撑安装施工方案(&G)"
                gMenuItem(1, i) = "A11108,1,10,GZC"
                i = i + 1

                gMenuItem(0, i) = "土层锚杆施工方案(&Y)"
                gMenuItem(1, i) = "A11109,1,10,YYL"
                i = i + 1

                '施工工艺演示
                gMenuItem(0, i) = "施工工艺演示(&T)"
                gMenuItem(1, i) = "a,2,11,1"
                i = i + 1

                gMenuItem(0, i) = "落地架施工(&G)"
                gMenuItem(1, i) = "A11701,1,11,JSJ"
                i = i + 1

                gMenuItem(0, i) = "混凝土墙施工(&Q)"
                gMenuItem(1, i) = "A11702,1,11,HNTQ"
                i = i + 1

                ' A11703 at row 151 ends the branch. Groups 20 to 26, which the 10, 50 branch
                ' writes after this point, are absent.
                gMenuItem(0, i) = "混凝土柱施工(&Z)"
                gMenuItem(1, i) = "A11703,1,11,HNTZ"

            ' Scaffolding then bowl-buckle. This branch leaves out 20028, 20029 and 20036, which
            ' the 4 and 10, 50 lists carry.
            Case 11
                ' This branch writes 23 rows, 0 to 22. Scaffolding fills rows 0 to 17 and the
                ' bowl-buckle block rows 18 to 22.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "门式落地外架计算(&W)"
                gMenuItem(1, i) = "20041,1,0,MLDJ"
                i = i + 1

                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "格构式型钢井架计算(&J)"
                gMenuItem(1, i) = "20022,1,0,GGJJ"
                i = i + 1

                gMenuItem(0, i) = "竹木脚手架计算(&M)"
                gMenuItem(1, i) = "20031,1,0,MJSJ"
                i = i + 1

                ' A11202 lands at row 14, three rows earlier than in branch 8, because the
                ' separator, 20028 and 20029 are not written.
                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"
                '加入碗扣脚手架菜单：
                i = i + 1
                ' The bowl-buckle header lands at row 18, right after A11204 at row 17.
                gMenuItem(0, i) = "碗扣脚手架(&W)"
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "13001,1,12,WBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "13002,1,12,WGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "13003,1,12,WGZJ"

            ' The 12, 18 and 142 branches write the same rows. An edit to one of them has to be
            ' repeated in the other two to keep them equal.
            Case 12
                '一级菜单
                gMenuItem(0, i) = "模板(&M)"
                ' This branch writes 23 rows, 0 to 22. The formwork entries follow the layout of
                ' branch 4, with separators at rows 3, 6, 9 and 12.
                gMenuItem(1, i) = "a,1,1,1"
                i = i + 1

                gMenuItem(0, i) = "中小断面柱模板计算(&D)"
                gMenuItem(1, i) = "100181,1,1,ZMM"
                i = i + 1

                gMenuItem(0, i) = "大断面柱模板计算(&Z)"
                gMenuItem(1, i) = "10016,1,1,ZK"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板计算(&L)"
                gMenuItem(1, i) = "10017,1,1,LZ"
                i = i + 1

                gMenuItem(0, i) = "大梁侧模板计算(&W)"
                gMenuItem(1, i) = "10034,1,1,DCZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "墙模板计算(&Q)"
                gMenuItem(1, i) = "100180,1,1,QZ"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "门式梁模板架计算(&S)"
                gMenuItem(1, i) = "20042,1,1,MLMB"
                i = i + 1

                gMenuItem(0, i) = "门式板模板架计算(&W)"
                gMenuItem(1, i) = "20043,1,1,MBMB"
                i = i + 1

                gMenuItem(0, i) = "混凝土受冲切承载力计算(&C)"
                gMenuItem(1, i) = "10043,1,1,CQJS"
                i = i + 1

                gMenuItem(0, i) = "混凝土局部受压计算(&B)"
                gMenuItem(1, i) = "10042,1,1,JBSY"
                i = i + 1

                '钢木立柱计算
                gMenuItem(0, i) = "钢木立柱计算(&W)"
                gMenuItem(1, i) = "20044,1,1,GMLZ"
                i = i + 1

                '20045爬模螺栓孔壁承压计算
                gMenuItem(0, i) = "爬模螺栓孔壁承压计算(&W)"
                gMenuItem(1, i) = "20045,0,1,PMKB"
                i = i + 1

                ' A11021 and A11606 take rows 19 and 20, and A11605 takes row 21.
                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模块方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,1,XTPT"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,6,XTPT"

            ' The same as branch 11 with 20036 added to the scaffolding block.
            Case 17
                ' This branch writes 24 rows, 0 to 23. 20036 at row 7 moves every later row one
                ' place down from branch 11, so the bowl-buckle header lands at row 19.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                gMenuItem(0, i) = "爬架计算(&J)"
                gMenuItem(1, i) = "20036,1,0,PJJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "门式落地外架计算(&W)"
                gMenuItem(1, i) = "20041,1,0,MLDJ"
                i = i + 1

                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "格构式型钢井架计算(&J)"
                gMenuItem(1, i) = "20022,1,0,GGJJ"
                i = i + 1

                gMenuItem(0, i) = "竹木脚手架计算(&M)"
                gMenuItem(1, i) = "20031,1,0,MJSJ"
                i = i + 1

                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"
                '加入碗扣脚手架菜单：
                i = i + 1
                ' The bowl-buckle block fills rows 19 to 23, and 13003 at row 23 is the branch's
                ' last row.
                gMenuItem(0, i) = "碗扣脚手架(&W)"
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "13001,1,12,WBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "13002,1,12,WGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "13003,1,12,WGZJ"

            ' This branch writes 23 rows, 0 to 22, the same rows as branch 12, row for row.
            Case 18
                '一级菜单
                gMenuItem(0, i) = "模板(&M)"
                gMenuItem(1, i) = "a,1,1,1"
                i = i + 1

                gMenuItem(0, i) = "中小断面柱模板计算(&D)"
                gMenuItem(1, i) = "100181,1,1,ZMM"
                i = i + 1

                gMenuItem(0, i) = "大断面柱模板计算(&Z)"
                gMenuItem(1, i) = "10016,1,1,ZK"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板计算(&L)"
                gMenuItem(1, i) = "10017,1,1,LZ"
                i = i + 1

                gMenuItem(0, i) = "大梁侧模板计算(&W)"
                gMenuItem(1, i) = "10034,1,1,DCZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "墙模板计算(&Q)"
                gMenuItem(1, i) = "100180,1,1,QZ"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "门式梁模板架计算(&S)"
                gMenuItem(1, i) = "20042,1,1,MLMB"
                i = i + 1

                gMenuItem(0, i) = "门式板模板架计算(&W)"
                gMenuItem(1, i) = "20043,1,1,MBMB"
                i = i + 1

                gMenuItem(0, i) = "混凝土受冲切承载力计算(&C)"
                gMenuItem(1, i) = "10043,1,1,CQJS"
                i = i + 1

                gMenuItem(0, i) = "混凝土局部受压计算(&B)"
                gMenuItem(1, i) = "10042,1,1,JBSY"
                i = i + 1

                '钢木立柱计算
                gMenuItem(0, i) = "钢木立柱计算(&W)"
                gMenuItem(1, i) = "20044,1,1,GMLZ"
                i = i + 1

                '20045爬模螺栓孔壁承压计算
                gMenuItem(0, i) = "爬模螺栓孔壁承压计算(&W)"
                gMenuItem(1, i) = "20045,0,1,PMKB"
                i = i + 1

                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模块方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,1,XTPT"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,6,XTPT"

            ' The bowl-buckle block on its own. Branch 149 writes the same rows.
            Case 20
                ' This branch writes five rows, 0 to 4, and no other group.
                gMenuItem(0, i) = "碗扣脚手架(&W)"
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "13001,1,12,WBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "13002,1,12,WGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "13003,1,12,WGZJ"

            ' Branch 11 with a full formwork block appended after the bowl-buckle rows.
            Case 16
                ' This branch writes 46 rows, 0 to 45. Rows 0 to 22 match branch 11 and formwork
                ' fills rows 23 to 45.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "门式落地外架计算(&W)"
                gMenuItem(1, i) = "20041,1,0,MLDJ"
                i = i + 1

                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "格构式型钢井架计算(&J)"
                gMenuItem(1, i) = "20022,1,0,GGJJ"
                i = i + 1

                gMenuItem(0, i) = "竹木脚手架计算(&M)"
                gMenuItem(1, i) = "20031,1,0,MJSJ"
                i = i + 1

                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"
                '加入碗扣脚手架菜单：
                i = i + 1
                gMenuItem(0, i) = "碗扣脚手架(&W)"
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "13001,1,12,WBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "13002,1,12,WGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "13003,1,12,WGZJ"
                '加入模板
                i = i + 1
                ' The formwork header lands at row 23. From here on the rows match branch 12
                ' shifted by 23, so the final row is 22 + 23 = 45.
                gMenuItem(0, i) = "模板(&M)"
                gMenuItem(1, i) = "a,1,1,1"
                i = i + 1

                gMenuItem(0, i) = "中小断面柱模板计算(&D)"
                gMenuItem(1, i) = "100181,1,1,ZMM"
                i = i + 1

                gMenuItem(0, i) = "大断面柱模板计算(&Z)"
                gMenuItem(1, i) = "10016,1,1,ZK"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板计算(&L)"
                gMenuItem(1, i) = "10017,1,1,LZ"
                i = i + 1

                gMenuItem(0, i) = "大梁侧模板计算(&W)"
                gMenuItem(1, i) = "10034,1,1,DCZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "墙模板计算(&Q)"
                gMenuItem(1, i) = "100180,1,1,QZ"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "门式梁模板架计算(&S)"
                gMenuItem(1, i) = "20042,1,1,MLMB"
                i = i + 1

                gMenuItem(0, i) = "门式板模板架计算(&W)"
                gMenuItem(1, i) = "20043,1,1,MBMB"
                i = i + 1

                gMenuItem(0, i) = "混凝土受冲切承载力计算(&C)"
                gMenuItem(1, i) = "10043,1,1,CQJS"
                i = i + 1

                gMenuItem(0, i) = "混凝土局部受压计算(&B)"
                gMenuItem(1, i) = "10042,1,1,JBSY"
                i = i + 1

                '钢木立柱计算
                gMenuItem(0, i) = "钢木立柱计算(&W)"
                gMenuItem(1, i) = "20044,1,1,GMLZ"
                i = i + 1

                '20045爬模螺栓孔壁承压计算
                gMenuItem(0, i) = "爬模螺栓孔壁承压计算(&W)"
                gMenuItem(1, i) = "20045,0,1,PMKB"
                i = i + 1

                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模块方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,1,XTPT"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,6,XTPT"

            ' Branch 16 with 20036 added to the scaffolding block.
            Case 19
                ' This branch writes 47 rows, 0 to 46. Rows 0 to 23 match branch 17.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                gMenuItem(0, i) = "爬架计算(&J)"
                gMenuItem(1, i) = "20036,1,0,PJJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "门式落地外架计算(&W)"
                gMenuItem(1, i) = "20041,1,0,MLDJ"
                i = i + 1

                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "格构式型钢井架计算(&J)"
                gMenuItem(1, i) = "20022,1,0,GGJJ"
                i = i + 1

                gMenuItem(0, i) = "竹木脚手架计算(&M)"
                gMenuItem(1, i) = "20031,1,0,MJSJ"
                i = i + 1

                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"
                '加入碗扣脚手架菜单：
                i = i + 1
                gMenuItem(0, i) = "碗扣脚手架(&W)"
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "13001,1,12,WBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "13002,1,12,WGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "13003,1,12,WGZJ"
                '加入模板
                i = i + 1
                ' The formwork header lands at row 24, one row later than in branch 16, because
                ' 20036 occupies row 7. The last row is therefore 46.
                gMenuItem(0, i) = "模板(&M)"
                gMenuItem(1, i) = "a,1,1,1"
                i = i + 1

                gMenuItem(0, i) = "中小断面柱模板计算(&D)"
                gMenuItem(1, i) = "100181,1,1,ZMM"
                i = i + 1

                gMenuItem(0, i) = "大断面柱模板计算(&Z)"
                gMenuItem(1, i) = "10016,1,1,ZK"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板计算(&L)"
                gMenuItem(1, i) = "10017,1,1,LZ"
                i = i + 1

                gMenuItem(0, i) = "大梁侧模板计算(&W)"
                gMenuItem(1, i) = "10034,1,1,DCZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "墙模板计算(&Q)"
                gMenuItem(1, i) = "100180,1,1,QZ"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "门式梁模板架计算(&S)"
                gMenuItem(1, i) = "20042,1,1,MLMB"
                i = i + 1

                gMenuItem(0, i) = "门式板模板架计算(&W)"
                gMenuItem(1, i) = "20043,1,1,MBMB"
                i = i + 1

                gMenuItem(0, i) = "混凝土受冲切承载力计算(&C)"
                gMenuItem(1, i) = "10043,1,1,CQJS"
                i = i + 1

                gMenuItem(0, i) = "混凝土局部受压计算(&B)"
                gMenuItem(1, i) = "10042,1,1,JBSY"
                i = i + 1

                '钢木立柱计算
                gMenuItem(0, i) = "钢木立柱计算(&W)"
                gMenuItem(1, i) = "20044,1,1,GMLZ"
                i = i + 1

                '20045爬模螺栓孔壁承压计算
                gMenuItem(0, i) = "爬模螺栓孔壁承压计算(&W)"
                gMenuItem(1, i) = "20045,0,1,PMKB"
                i = i + 1

                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模块方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,1,XTPT"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,6,XTPT"

            ' Winter concreting only. Every entry here is in group 12.
            Case 1

                ' Winter concreting uses group number 12, the number the other editions give the
                ' bowl-buckle scaffolding block. No branch writes both blocks, so the number still
                ' names one group within any single table.
                gMenuItem(0, i) = "混凝土冬季施工(&D)"
                ' This branch writes 13 rows, 0 to 12, with no separators. The twelve entries
                ' 12001 to 12012 take rows 1 to 12 in ID order.
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                gMenuItem(0, i) = "混凝土养护时初始温度(&C)"
                gMenuItem(1, i) = "12001,1,12,YHWD"
                i = i + 1

                gMenuItem(0, i) = "加热养护阶段时间(&Y)"
                gMenuItem(1, i) = "12002,1,12,YHJD"
                i = i + 1

                gMenuItem(0, i) = "加热养护所需热量(&H)"
                gMenuItem(1, i) = "12003,1,12,YHRL"
                i = i + 1

                gMenuItem(0, i) = "储热发热工计算(&R)"
                gMenuItem(1, i) = "12004,1,12,RGJS"
                i = i + 1

                gMenuItem(0, i) = "综合蓄热法计算(&J)"
                gMenuItem(1, i) = "12005,1,12,CRJS"
                i = i + 1

                gMenuItem(0, i) = "内部通气法热工计算(&T)"
                gMenuItem(1, i) = "12006,1,12,TQRG"
                i = i + 1

                gMenuItem(0, i) = "暖棚法热工计算(&N)"
                gMenuItem(1, i) = "12007,1,12,NPRG"
                i = i + 1

                gMenuItem(0, i) = "毛管模板法热工计算(&M)"
                gMenuItem(1, i) = "12008,1,12,MGMB"
                i = i + 1

                gMenuItem(0, i) = "电热器法热工计算(&Q)"
                gMenuItem(1, i) = "12009,1,12,DRQF"
                i = i + 1

                gMenuItem(0, i) = "电极加热法热工计算(&S)"
                gMenuItem(1, i) = "12010,1,12,DJJR"
                i = i + 1

                gMenuItem(0, i) = "红外线法热工计算(&H)"
                gMenuItem(1, i) = "12011,1,12,HWXF"
                i = i + 1

                gMenuItem(0, i) = "用成熟度法计算(&U)"
                gMenuItem(1, i) = "12012,1,12,CSDF"

            ' The header reuses group 0, the scaffolding number elsewhere. Both entries carry KJS
            ' as their fourth field, so only 15001 and 15002 tell them apart.
            Case 15
                ' Group 0 header under a caption other than the scaffolding one used elsewhere.
                gMenuItem(0, i) = "安全工作载荷(&J)"
                ' This branch writes three rows, 0 to 2.
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "自撑式带悬臂脚手架(&Z)"
                gMenuItem(1, i) = "15001,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "悬挂式没悬臂脚手架(&X)"
                gMenuItem(1, i) = "15002,1,0,KJS"

            ' Branches 141 to 149 each cover one or two groups. This one is scaffolding, the same
            ' rows as the scaffolding block of the 10, 50 list without 14006 and 20036.
            Case 141

                ' This branch writes 21 rows, 0 to 20, matching branch 8's scaffolding rows 0 to
                ' 20 row for row.
                gMenuItem(0, i) = "脚手架(&J)"
                gMenuItem(1, i) = "a,1,0,1"
                i = i + 1

                gMenuItem(0, i) = "落地式钢管脚手架计算(&K)"
                gMenuItem(1, i) = "20023,1,0,KJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架计算(&S)"
                gMenuItem(1, i) = "20024,1,0,XTJS"
                i = i + 1

                gMenuItem(0, i) = "型钢悬挑脚手架带联梁计算(&D)"
                gMenuItem(1, i) = "20025,1,0,XTLL"
                i = i + 1

                gMenuItem(0, i) = "钢管悬挑脚手架计算(&W)"
                gMenuItem(1, i) = "20030,1,0,GGLL"
                i = i + 1

                gMenuItem(0, i) = "悬挑架阳角型钢计算(&T)"
                gMenuItem(1, i) = "20034,1,0,YJXG"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "门式落地外架计算(&W)"
                gMenuItem(1, i) = "20041,1,0,MLDJ"
                i = i + 1

                gMenuItem(0, i) = "落地式卸料平台计算(&L)"
                gMenuItem(1, i) = "20027,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台计算(&X)"
                gMenuItem(1, i) = "20021,1,0,XLPT"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "格构式型钢井架计算(&J)"
                gMenuItem(1, i) = "20022,1,0,GGJJ"
                i = i + 1

                gMenuItem(0, i) = "竹木脚手架计算(&M)"
                gMenuItem(1, i) = "20031,1,0,MJSJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,0"
                i = i + 1

                gMenuItem(0, i) = "扣件式钢管脚手架构造要求一(&G)"
                gMenuItem(1, i) = "20028,1,0,GZYQ"
                i = i + 1

                gMenuItem(0, i) = "扣件式钢管脚手架构造要求二(&K)"
                gMenuItem(1, i) = "20029,1,0,GZYK"
                i = i + 1

                gMenuItem(0, i) = "落地式脚手架方案(&D)"
                gMenuItem(1, i) = "A11202,1,0,LDSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式脚手架方案(&X)"
                gMenuItem(1, i) = "A11203,1,0,XTSD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式带联梁脚手架(&L)"
                gMenuItem(1, i) = "A11205,1,0,XTLD"
                i = i + 1

                gMenuItem(0, i) = "悬挑式卸料平台(&P)"
                gMenuItem(1, i) = "A11204,1,0,XTPT"

            ' This branch writes 23 rows, 0 to 22, the same rows as branches 12 and 18.
            Case 142
                '一级菜单
                gMenuItem(0, i) = "模板(&M)"
                gMenuItem(1, i) = "a,1,1,1"
                i = i + 1

                gMenuItem(0, i) = "中小断面柱模板计算(&D)"
                gMenuItem(1, i) = "100181,1,1,ZMM"
                i = i + 1

                gMenuItem(0, i) = "大断面柱模板计算(&Z)"
                gMenuItem(1, i) = "10016,1,1,ZK"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板计算(&L)"
                gMenuItem(1, i) = "10017,1,1,LZ"
                i = i + 1

                gMenuItem(0, i) = "大梁侧模板计算(&W)"
                gMenuItem(1, i) = "10034,1,1,DCZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "墙模板计算(&Q)"
                gMenuItem(1, i) = "100180,1,1,QZ"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "10019,1,1,MBZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "10020,1,1,BGZJ"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "10021,1,1,LGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "门式梁模板架计算(&S)"
                gMenuItem(1, i) = "20042,1,1,MLMB"
                i = i + 1

                gMenuItem(0, i) = "门式板模板架计算(&W)"
                gMenuItem(1, i) = "20043,1,1,MBMB"
                i = i + 1

                gMenuItem(0, i) = "混凝土受冲切承载力计算(&C)"
                gMenuItem(1, i) = "10043,1,1,CQJS"
                i = i + 1

                gMenuItem(0, i) = "混凝土局部受压计算(&B)"
                gMenuItem(1, i) = "10042,1,1,JBSY"
                i = i + 1

                '钢木立柱计算
                gMenuItem(0, i) = "钢木立柱计算(&W)"
                gMenuItem(1, i) = "20044,1,1,GMLZ"
                i = i + 1

                '20045爬模螺栓孔壁承压计算
                gMenuItem(0, i) = "爬模螺栓孔壁承压计算(&W)"
                gMenuItem(1, i) = "20045,0,1,PMKB"
                i = i + 1

                gMenuItem(0, i) = "模板支架方案(&Z)"
                gMenuItem(1, i) = "A11021,1,1,MBFA"
                i = i + 1

                gMenuItem(0, i) = "大模块方案设计(&M)"
                gMenuItem(1, i) = "A11606,1,1,BIGM"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,1,XTPT"
                i = i + 1

                gMenuItem(0, i) = "爬模施工方案设计(&M)"
                gMenuItem(1, i) = "A11605,1,6,XTPT"

            ' The tower-crane block of branch 4, with A11501 included.
            Case 143
                '塔吊子菜单
                gMenuItem(0, i) = "塔吊基础(&B)"
                ' This branch writes 23 rows, 0 to 22. A11501 at row 17 opens the scheme part
                ' after the separator at row 16.
                gMenuItem(1, i) = "a,1,2,1"
                i = i + 1

                gMenuItem(0, i) = "天然基础计算(&S)"
                gMenuItem(1, i) = "10000,1,2,tsjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "矩形承台桩基础计算(&P)"
                gMenuItem(1, i) = "10001,1,2,zjc"
                i = i + 1

                gMenuItem(0, i) = "三桩基础计算(&B)"
                gMenuItem(1, i) = "30201,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "单桩基础计算(&D)"
                gMenuItem(1, i) = "30202,1,2,dzjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "十字交叉梁基础(&Z)"
                gMenuItem(1, i) = "30206,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "十字交叉梁桩式基础(&Z)"
                gMenuItem(1, i) = "30203,1,2,szjc"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "塔吊三附着计算(&C)"
                gMenuItem(1, i) = "10002,1,2,fzjs"
                i = i + 1

                gMenuItem(0, i) = "塔吊四附着计算(&F)"
                gMenuItem(1, i) = "30204,1,2,sfz"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "塔吊稳定性验算(&Y)"
                gMenuItem(1, i) = "100030,1,2,wdx"
                i = i + 1

                gMenuItem(0, i) = "边坡桩基倾覆计算(&J)"
                gMenuItem(1, i) = "100031,1,2,zjcw"
                i = i + 1

                gMenuItem(0, i) = "格构柱稳定性计算(&J)"
                gMenuItem(1, i) = "100033,1,2,GGZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,2"
                i = i + 1

                gMenuItem(0, i) = "梁板式基础(&L)"
                gMenuItem(1, i) = "A11501,1,2,LBS"
                i = i + 1

                gMenuItem(0, i) = "天然基础(&S)"
                gMenuItem(1, i) = "A11502,1,2,TRJC"
                i = i + 1

                gMenuItem(0, i) = "桩与十字梁基础(&J)"
                gMenuItem(1, i) = "A11503,1,2,SZL"
                i = i + 1

                gMenuItem(0, i) = "四桩与承台基础(&Z)"
                gMenuItem(1, i) = "A11504,1,2,SZCT"
                i = i + 1

                gMenuItem(0, i) = "三桩与承台基础(&T)"
                gMenuItem(1, i) = "A11505,1,2,AZCT"
                i = i + 1

                gMenuItem(0, i) = "单桩与承台基础(&D)"
                gMenuItem(1, i) = "A11506,1,2,DZCT"

            ' Lifting only, the same rows as the group 3 block of branch 4.
            Case 144
                '结构吊装
                gMenuItem(0, i) = "结构吊装(&G)"
                ' This branch writes ten rows, 0 to 9, with separators at rows 3 and 8.
                gMenuItem(1, i) = "a,1,3,1"
                i = i + 1

                gMenuItem(0, i) = "吊绳计算(&Z)"
                gMenuItem(1, i) = "10090,1,3,DSJS"
                i = i + 1

                gMenuItem(0, i) = "吊装工具计算(&G)"
                gMenuItem(1, i) = "10091,1,3,DGJS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                gMenuItem(0, i) = "滑车和滑车组计算(&H)"
                gMenuItem(1, i) = "10092,1,3,HCJS"
                i = i + 1

                gMenuItem(0, i) = "卷扬机牵引力及锚固压重计算(&H)"
                gMenuItem(1, i) = "10093,1,3,JSJ"
                i = i + 1

                gMenuItem(0, i) = "锚碇计算(&H)"
                gMenuItem(1, i) = "10094,1,3,MDJS"
                i = i + 1

                gMenuItem(0, i) = "柱绑扎吊点位置计算(&H)"
                gMenuItem(1, i) = "10095,1,3,DDWZ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,3"
                i = i + 1

                gMenuItem(0, i) = "龙门式型钢架方案(&Y)"
                gMenuItem(1, i) = "A11401,1,3,LMS"

            ' Mass concrete (4) followed by concrete (5).
            Case 145
                '大体积混凝土
                gMenuItem(0, i) = "大体积混凝土(&G)"
                ' This branch writes 14 rows, 0 to 13. Mass concrete fills rows 0 to 8 and
                ' concrete rows 9 to 13.
                gMenuItem(1, i) = "a,1,4,0"
                i = i + 1

                gMenuItem(0, i) = "自约束裂缝控制计算(&C)"
                gMenuItem(1, i) = "100040,1,4,lfkz"
                i = i + 1

                gMenuItem(0, i) = "浇筑前裂缝控制计算(&Q)"
                gMenuItem(1, i) = "100041,1,4,jzq"
                i = i + 1

                gMenuItem(0, i) = "浇筑后裂缝控制计算(&H)"
                gMenuItem(1, i) = "100042,1,4,jzh"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,4"
                i = i + 1

                gMenuItem(0, i) = "裂缝控制方法(&M)"
                gMenuItem(1, i) = "100043,1,4,lff"
                i = i + 1

                gMenuItem(0, i) = "温度控制计算(&T)"
                gMenuItem(1, i) = "10005,1,4,wdkz"
                i = i + 1

                gMenuItem(0, i) = "伸缩缝间距(&S)"
                gMenuItem(1, i) = "10006,1,4,csf"
                i = i + 1

                gMenuItem(0, i) = "结构位移值计算(&U)"
                gMenuItem(1, i) = "10007,1,4,jgwy"
                i = i + 1

                '混凝土
                gMenuItem(0, i) = "混凝土(&C)"
                gMenuItem(1, i) = "a,1,5,0"
                i = i + 1

                gMenuItem(0, i) = "普通水泥混凝土配合比(&G)"
                gMenuItem(1, i) = "10008,1,5,pt"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,5"
                i = i + 1

                gMenuItem(0, i) = "混凝土泵送(&B)"
                gMenuItem(1, i) = "10014,1,5,bs"
                i = i + 1

                gMenuItem(0, i) = "投料量计算(&W)"
                gMenuItem(1, i) = "10015,1,5,tll"

            ' Dewatering with the header's fourth field set to 1, unlike branch 2.
            Case 146
                '降排水
                gMenuItem(0, i) = "降排水(&P)"
                ' This branch writes eight rows, 0 to 7. It has one more separator than branch 2,
                ' at row 3 between 10023 and 10024.
                gMenuItem(1, i) = "a,1,6,1"
                i = i + 1

                gMenuItem(0, i) = "基坑涌水量计算(&Y)"
                gMenuItem(1, i) = "10022,1,6,YSL"
                i = i + 1

                gMenuItem(0, i) = "降水井数量计算(&J)"
                gMenuItem(1, i) = "10023,1,6,JSJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,6"
                i = i + 1

                gMenuItem(0, i) = "过滤器长度计算(&G)"
                gMenuItem(1, i) = "10024,1,6,GLQ"
                i = i + 1

                gMenuItem(0, i) = "水位降深计算(&S)"
                gMenuItem(1, i) = "10025,1,6,GLQ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,6"
                i = i + 1

                gMenuItem(0, i) = "轻型井点降水(&J)"
                gMenuItem(1, i) = "A11306,1,6,qxjs"

            ' Temporary facilities without the two tunnel entries, followed by the rebar support
            ' group 8.
            Case 147
                '临时设施(&L)
                gMenuItem(0, i) = "临时设施(&L)"
                ' This branch writes eight rows, 0 to 7. The group 8 header lands at row 6 and
                ' 10028 at row 7.
                gMenuItem(1, i) = "a,1,7,0"
                i = i + 1

                gMenuItem(0, i) = "工地临时供水计算(&S)"
                gMenuItem(1, i) = "10027,1,7,LSGS"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,7"
                i = i + 1
                gMenuItem(0, i) = "供水管径计算(&G)"
                gMenuItem(1, i) = "10061,1,7,GJJS"
                i = i + 1

                gMenuItem(0, i) = "工地材料储备计算(&C)"
                gMenuItem(1, i) = "10062,1,7,CBL"
                i = i + 1

                gMenuItem(0, i) = "工地临时供热计算(&R)"
                gMenuItem(1, i) = "10063,1,7,GSL"
                i = i + 1

                gMenuItem(0, i) = "钢筋支架计算(&G)"
                gMenuItem(1, i) = "a,1,8,0"
                i = i + 1

                gMenuItem(0, i) = "钢筋支架计算(&Z)"
                gMenuItem(1, i) = "10028,1,8,GJZJ"

            ' Appendix (9), then the scheme (10) and demonstration (11) groups that carry 2 in the
            ' header's second field.
            Case 148
                ' This branch writes 24 rows, 0 to 23. The appendix fills rows 0 to 13, group 10
                ' rows 14 to 19 and group 11 rows 20 to 23.
                gMenuItem(0, i) = "附录(&F)"
                gMenuItem(1, i) = "a,1,9,0"
                i = i + 1

                gMenuItem(0, i) = "钢结构强度和稳定性计算(&J)"
                gMenuItem(1, i) = "10032,1,9,GJGW"
                i = i + 1

                gMenuItem(0, i) = "钢结构连接计算(&L)"
                gMenuItem(1, i) = "10031,1,9,GJGL"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,9"
                i = i + 1

                gMenuItem(0, i) = "热轧普通槽钢(&C)"
                gMenuItem(1, i) = "10029,1,9,PTCG"
                i = i + 1

                gMenuItem(0, i) = "热轧普通工字钢(&G)"
                gMenuItem(1, i) = "10030,1,9,PTGG"
                i = i + 1

                gMenuItem(0, i) = "热轧等边角钢(&J)"
                gMenuItem(1, i) = "10033,1,9,DBJG"
                i = i + 1

                gMenuItem(0, i) = "螺栓有效面积(&M)"
                gMenuItem(1, i) = "10041,1,9,LSMJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,9"
                i = i + 1

                gMenuItem(0, i) = "钢丝绳参数表(&S)"
                gMenuItem(1, i) = "10035,1,9,GSS"
                i = i + 1

                gMenuItem(0, i) = "混凝土结构计算参数表(&H)"
                gMenuItem(1, i) = "10036,1,9,HLT"
                i = i + 1

                gMenuItem(0, i) = "木结构计算参数表(&W)"
                gMenuItem(1, i) = "10037,1,9,MJG"
                i = i + 1

                gMenuItem(0, i) = "钢结构计算参数表(&N)"
                gMenuItem(1, i) = "10038,1,9,GJG"
                i = i + 1

                gMenuItem(0, i) = "钢管截面特征(&N)"
                gMenuItem(1, i) = "10040,1,9,GGJM"
                i = i + 1

                gMenuItem(0, i) = "基坑施工方案(&T)"
                gMenuItem(1, i) = "a,2,10,1"
                i = i + 1

                gMenuItem(0, i) = "地下连续墙(&L)"
                gMenuItem(1, i) = "A11101,1,10,LXQ"
                i = i + 1

                gMenuItem(0, i) = "土钉墙方案(&T)"
                gMenuItem(1, i) = "A11103,1,10,TDQ"
                i = i + 1

                gMenuItem(0, i) = "钢板桩方案(&G)"
                gMenuItem(1, i) = "A11107,1,10,GBZ"
                i = i + 1

                gMenuItem(0, i) = "钢支撑安装施工方案(&G)"
                gMenuItem(1, i) = "A11108,1,10,GZC"
                i = i + 1

                gMenuItem(0, i) = "土层锚杆施工方案(&Y)"
                gMenuItem(1, i) = "A11109,1,10,YYL"
                i = i + 1

                '施工工艺演示
                gMenuItem(0, i) = "施工工艺演示(&T)"
                gMenuItem(1, i) = "a,2,11,1"
                i = i + 1

                gMenuItem(0, i) = "落地架施工(&G)"
                gMenuItem(1, i) = "A11701,1,11,JSJ"
                i = i + 1

                gMenuItem(0, i) = "混凝土墙施工(&Q)"
                gMenuItem(1, i) = "A11702,1,11,HNTQ"
                i = i + 1

                gMenuItem(0, i) = "混凝土柱施工(&Z)"
                gMenuItem(1, i) = "A11703,1,11,HNTZ"

            ' This branch writes five rows, 0 to 4, the same rows as branch 20.
            Case 149
                gMenuItem(0, i) = "碗扣脚手架(&W)"
                gMenuItem(1, i) = "a,1,12,0"
                i = i + 1

                gMenuItem(0, i) = "满堂楼板模板支架计算(&M)"
                gMenuItem(1, i) = "13001,1,12,WBZJ"
                i = i + 1

                gMenuItem(0, i) = "落地式楼板模板支架计算(&B)"
                gMenuItem(1, i) = "13002,1,12,WGZJ"
                i = i + 1

                gMenuItem(0, i) = "-"
                gMenuItem(1, i) = "b,1,1"
                i = i + 1

                gMenuItem(0, i) = "梁模板支架计算(&J)"
                gMenuItem(1, i) = "13003,1,12,WGZJ"

            ' Civil works groups 20 to 29. Several header captions here add 工程, unlike the same
            ' groups in the 10, 50 branch.
            Case 200
                ' This branch writes 40 rows, 0 to 39, over groups 20 to 29. Each header starts at
                ' 0 in its fourth field.
                gMenuItem(0, i) = "顶管工程(&D)"
                gMenuItem(1, i) = "a,1,20,0"
                i = i + 1

                ' This caption has no & marker, so the entry gets no access key.
                gMenuItem(0, i) = "顶管计算"
                gMenuItem(1, i) = "S11101,1,20,DGJS"
                i = i + 1

                ' Group 21 spans rows 2 to 9 with the same seven entries as the 10, 50 block.
                ' S11202 and S11205 share CJXC here as well.
                gMenuItem(0, i) = "沉井工程(&C)"
                gMenuItem(1, i) = "a,1,21,0"
                i = i + 1

                gMenuItem(0, i) = "沉井垫木和砂垫层计算(&B)"
                gMenuItem(1, i) = "S11201,1,21,CJDM"
                i = i + 1

                gMenuItem(0, i) = "沉井下沉验算(&B)"
                gMenuItem(1, i) = "S11202,1,21,CJXC"
                i = i + 1

                gMenuItem(0, i) = "沉井井壁强度验算(&B)"
                gMenuItem(1, i) = "S11203,1,21,CJJB"
                i = i + 1

                gMenuItem(0, i) = "沉井渗透水量计算(&B)"
                gMenuItem(1, i) = "S11204,1,21,CJST"
                i = i + 1

                gMenuItem(0, i) = "沉井下沉稳定性验算(&B)"
                gMenuItem(1, i) = "S11205,1,21,CJXC"
                i = i + 1

                gMenuItem(0, i) = "沉井抗浮稳定性验算(&B)"
                gMenuItem(1, i) = "S11207,1,21,CJKF"
                i = i + 1

                gMenuItem(0, i) = "地基承载力验算(&B)"
                gMenuItem(1, i) = "S11208,1,21,CJDJ"
                i = i + 1

                '异型梁
                gMenuItem(0, i) = "异型梁工程(&Y)"
                gMenuItem(1, i) = "a,1,22,0"
                i = i + 1

                gMenuItem(0, i) = "箱型梁及支撑计算(&B)"
                gMenuItem(1, i) = "S11301,1,22,XLZC"
                i = i + 1

                gMenuItem(0, i) = "临时围堰工程(&L)"
                gMenuItem(1, i) = "a,1,23,0"
                i = i + 1

                gMenuItem(0, i) = "单壁板桩墙围堰计算(&B)"
                gMenuItem(1, i) = "S10101,1,23,DBWY"
                i = i + 1

                gMenuItem(0, i) = "土和块石防水围堰计算(&B)"
                gMenuItem(1, i) = "S10104,1,23,TSWY"
                i = i + 1

                gMenuItem(0, i) = "连环格仓式防水围堰计算(&B)"
                gMenuItem(1, i) = "S10105,1,23,GCWY"
                i = i + 1

                gMenuItem(0, i) = "承重架设计工程(&C)"
                gMenuItem(1, i) = "a,1,24,0"
                i = i + 1

                gMenuItem(0, i) = "梁式桥型钢架立柱计算(&J)"
                gMenuItem(1, i) = "S10304,1,24,LXZJ"
                i = i + 1

                gMenuItem(0, i) = "梁式桥钢桁架立柱计算(&H)"
                gMenuItem(1, i) = "S10305,1,24,LHZJ"
                i = i + 1

                ' Group 25 takes rows 19 to 23, and group 26 follows at rows 24 to 26.
                gMenuItem(0, i) = "缆索吊装工程(&L)"
                gMenuItem(1, i) = "a,1,25,0"
                i = i + 1

                gMenuItem(0, i) = "主索计算(&Z)"
                gMenuItem(1, i) = "S10401,1,25,ZSJS"
                i = i + 1

                gMenuItem(0, i) = "扣索计算(&K)"
                gMenuItem(1, i) = "S10402,1,25,KSJS"
                i = i + 1

                gMenuItem(0, i) = "牵引索计算(&Q)"
                gMenuItem(1, i) = "S10403,1,25,QYJS"
                i = i + 1

                gMenuItem(0, i) = "起重索计算(&Q)"
                gMenuItem(1, i) = "S10404,1,25,QZJS"
                i = i + 1

                gMenuItem(0, i) = "基础沉降工程(&J)"
                gMenuItem(1, i) = "a,1,26,0"
                i = i + 1

                gMenuItem(0, i) = "天然基础沉降计算(&T)"
                gMenuItem(1, i) = "S10501,1,26,TJCJ"
                i = i + 1

                gMenuItem(0, i) = "桩基础沉降计算(&Z)"
                gMenuItem(1, i) = "S10502,1,26,ZJCJ"
                i = i + 1

                '边坡
                gMenuItem(0, i) = "边坡工程(&L)"
                gMenuItem(1, i) = "a,1,27,0"
                i = i + 1

                gMenuItem(0, i) = "平面滑动法边坡稳定性计算(&P)"
                gMenuItem(1, i) = "S10601,1,27,PHBP"
                i = i + 1

                gMenuItem(0, i) = "折线滑动法边坡稳定性计算(&Z)"
                gMenuItem(1, i) = "S10603,1,27,ZHBP"
                i = i + 1

                gMenuItem(0, i) = "预应力锚杆设计计算(&Y)"
                gMenuItem(1, i) = "S10604,1,27,YMBP"
                i = i + 1

                gMenuItem(0, i) = "岩石锚喷支护设计计算(&P)"
                gMenuItem(1, i) = "S10605,1,27,MZBP"
                i = i + 1

                '爆破
                gMenuItem(0, i) = "爆破工程(&B)"
                gMenuItem(1, i) = "a,1,28,0"
                i = i + 1

                gMenuItem(0, i) = "常用爆破计算一(&Y)"
                gMenuItem(1, i) = "S10701,1,28,BPJ1"
                i = i + 1

                gMenuItem(0, i) = "常用爆破计算二(&E)"
                gMenuItem(1, i) = "S10702,1,28,BPJ2"
                i = i + 1

                gMenuItem(0, i) = "控制爆破计算(&K)"
                gMenuItem(1, i) = "S10703,1,28,KZBP"
                i = i + 1

                gMenuItem(0, i) = "爆破安全计算(&A)"
                gMenuItem(1, i) = "S10704,1,28,BPAQ"
                i = i + 1

                ' Group 29 appears in no other branch.
                gMenuItem(0, i) = "隧道工程(&S)"
                gMenuItem(1, i) = "a,1,29,0"
                i = i + 1

                ' S10801 at row 38 and S10802 at row 39 close the branch. They carry group 29
                ' here, where branches 4 and 10, 50 give them group 7.
                gMenuItem(0, i) = "供风供水计算(&F)"
                gMenuItem(1, i) = "S10801,1,29,GFJS"
                i = i + 1

                gMenuItem(0, i) = "供电照明计算(&D)"
                gMenuItem(1, i) = "S10802,1,29,ZMJS"
        End Select
        Dim w As Integer

    End Sub
End Module
