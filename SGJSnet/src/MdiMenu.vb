' Builds the application's menu table and decides which menu ids a product type may use. setMenu
' reads MdiMain.gPublicType, and for some types MdiMain.gVersion, then calls a fixed sequence of
' builder routines that fill the shared two-row gMenuItem array: row 0 holds each entry's caption
' and row 1 a comma-separated descriptor. Each builder shown here writes from a starting index and
' hands the next free index back through its ByRef argument. The builders therefore append one
' after another, and the order of calls is the order of the menu. CheckMenu does not read the
' table and answers from its own hard-coded id list.
Imports System.Net.Mime.MediaTypeNames
Imports TXTextControl
Imports DevExpress.Tutorials
Imports SGJSnet.mdlLouDong
Imports SGJSnet.mdlFun

Partial Module MdiMenu
    ''' <summary>
    ''' Passes lngTemp twice to each builder: by value as the start index and by reference as the
    ''' output. When a shown builder finishes, lngTemp holds the index just past its last entry, so
    ''' the next builder continues from there. For example, type 50 runs SetJSJMenu, which writes
    ''' indices 0 to 31 and leaves lngTemp at 32.
    ''' </summary>
    Public Sub setMenu()
        ' Starts at 0 on every call, so a rerun of setMenu writes again from index 0 rather than
        ' appending after the previous table. This routine itself clears nothing.
        Dim lngTemp As Long = 0

        ' The type is read once here, so every builder in this call follows the same branch.
        Dim gPType As Integer = MdiMain.gPublicType

        ' The Select has no Case Else, so a type value not listed below adds no entries and leaves
        ' lngTemp at 0.
        Select Case gPType
            ' Types 0 and 13 share the same two builders, in the same order as type 16.
            Case 0, 13
                SetTdMenu(lngTemp, lngTemp)
                SetDzMenu(lngTemp, lngTemp)

            Case 1
                SetDJSGMenu(lngTemp, lngTemp)

            Case 2
                SetWaterMenu(lngTemp, lngTemp)

            Case 3
                SetMenuJSJ_2017(lngTemp, lngTemp)

            ' Type 4 gets the widest set. Moving a call changes where its entries land, because
            ' each builder starts where the previous one stopped.
            Case 4
                SetMenuJSJ_2022(lngTemp, lngTemp)
                SetMenuMB_2022(lngTemp, lngTemp)
                SetTdMenu_2017(lngTemp, lngTemp)
                SetMenuEstablishment_2017(lngTemp, lngTemp)
                SetDzMenu_2022(lngTemp, lngTemp)
                SetConMenu_2017(lngTemp, lngTemp)
                SetSZJSMenu_2017(lngTemp, lngTemp)
                SetBianPoMenu_2017(lngTemp, lngTemp)
                SetTmpMenu_2017(lngTemp, lngTemp)
                SetOthersMenu_2017(lngTemp, lngTemp)
                SetFoundationMenu_2017(lngTemp, lngTemp)
                SetTechnologyMenu_2017(lngTemp, lngTemp)
                ' The DJSG entries are added only for version 1 or 2. With any other version, the
                ' schedule entries follow the technology entries directly.
                If MdiMain.gVersion = 1 Or MdiMain.gVersion = 2 Then
                    SetDJSGMenu(lngTemp, lngTemp)
                End If
                SetScheduleMenu_2017(lngTemp, lngTemp)
                '添加北京2022年2月版的功能清单
                SetBeiJingItem_2022(lngTemp, lngTemp)

            Case 9
                SetMBMenu_ZheJiang(lngTemp, lngTemp)

            Case 10
                SetJSJMenu(lngTemp, lngTemp)
                SetFlatMenu_YuNan(lngTemp, lngTemp)
                SetTempStructureMenu(lngTemp, lngTemp)
                SetMBMenu(lngTemp, lngTemp)
                SetTdMenu(lngTemp, lngTemp)
                SetDzMenu(lngTemp, lngTemp)
                SetXBeamMenu(lngTemp, lngTemp)
                SetBigConMenu(lngTemp, lngTemp)
                SetConMenu(lngTemp, lngTemp)
                SetBaoPoMenu(lngTemp, lngTemp)
                SetBianPoMenu(lngTemp, lngTemp)
                SetWaterMenu(lngTemp, lngTemp)
                SetTmpMenu(lngTemp, lngTemp)
                SetSteelFrameMenu(lngTemp, lngTemp)
                SetFoundationMenu(lngTemp, lngTemp)
                SetTechnologyMenu(lngTemp, lngTemp)
                SetScheduleMenu(lngTemp, lngTemp)
                SetTubeAndWellMenu(lngTemp, lngTemp)
                SetSupportFrameMenu(lngTemp, lngTemp)
                SetBaseMenu(lngTemp, lngTemp)
                SetZHYMenu(lngTemp, lngTemp)
                SetMBMenu_SH(lngTemp, lngTemp)
                SetMenu2015(lngTemp, lngTemp)
                SetNewItem_2018(lngTemp, lngTemp)

            Case 50
                SetJSJMenu(lngTemp, lngTemp)

            Case 15
                SetZHYMenu(lngTemp, lngTemp)

            Case 16
                SetTdMenu(lngTemp, lngTemp)
                SetDzMenu(lngTemp, lngTemp)

            Case 17
                SetMenuJSJ_2017(lngTemp, lngTemp)

            Case 18
                SetMenuMB_2017(lngTemp, lngTemp)

            ' Type 19 uses a subset of type 4's builders, in the same order.
            Case 19
                SetMenuJSJ_2022(lngTemp, lngTemp)
                SetMenuMB_2022(lngTemp, lngTemp)
                SetTdMenu_2017(lngTemp, lngTemp)
                SetDzMenu_2022(lngTemp, lngTemp)
                SetBeiJingItem_2022(lngTemp, lngTemp)

            ' Types 90 and 190 get the same single builder as type 200.
            Case 90, 190
                SetSZJSMenu(lngTemp, lngTemp)

            Case 98
                SetMBMenu_SH(lngTemp, lngTemp)
                SetMenuJSJ_2017(lngTemp, lngTemp)
                SetMenuMB_2017(lngTemp, lngTemp)

            Case 99
                ' For type 99 the builder set depends on gVersion. Version 9 gets the full 2017
                ' set plus the Shanghai entries, and any other version gets a five-builder subset.
                Select Case MdiMain.gVersion
                    Case 9

                        SetMenuJSJ_2017(lngTemp, lngTemp)
                        SetMenuMB_2020(lngTemp, lngTemp)
                        SetTdMenu_2017(lngTemp, lngTemp)
                        SetMenuEstablishment_2017(lngTemp, lngTemp)
                        SetDzMenu_2017(lngTemp, lngTemp)
                        SetConMenu_2017(lngTemp, lngTemp)
                        SetSZJSMenu_2017(lngTemp, lngTemp)
                        SetBianPoMenu_2017(lngTemp, lngTemp)
                        SetTmpMenu_2017(lngTemp, lngTemp)
                        SetOthersMenu_2017(lngTemp, lngTemp)
                        SetFoundationMenu_2017(lngTemp, lngTemp)
                        SetTechnologyMenu_2017(lngTemp, lngTemp)
                        SetDJSGMenu(lngTemp, lngTemp)
                        SetScheduleMenu_2017(lngTemp, lngTemp)
                        SetMenuForShanghai_2017(lngTemp, lngTemp)

                    Case Else
                        SetMenuJSJ_2017(lngTemp, lngTemp)
                        SetMenuMB_2020(lngTemp, lngTemp)
                        SetTdMenu_2017(lngTemp, lngTemp)
                        SetDzMenu_2017(lngTemp, lngTemp)
                        SetDJSGMenu(lngTemp, lngTemp)
                End Select

            ' Type 101 is the same sequence as the version 9 branch of type 99, without the
            ' trailing Shanghai builder.
            Case 101
                SetMenuJSJ_2017(lngTemp, lngTemp)
                SetMenuMB_2020(lngTemp, lngTemp)
                SetTdMenu_2017(lngTemp, lngTemp)
                SetMenuEstablishment_2017(lngTemp, lngTemp)
                SetDzMenu_2017(lngTemp, lngTemp)
                SetConMenu_2017(lngTemp, lngTemp)
                SetSZJSMenu_2017(lngTemp, lngTemp)
                SetBianPoMenu_2017(lngTemp, lngTemp)
                SetTmpMenu_2017(lngTemp, lngTemp)
                SetOthersMenu_2017(lngTemp, lngTemp)
                SetFoundationMenu_2017(lngTemp, lngTemp)
                SetTechnologyMenu_2017(lngTemp, lngTemp)
                SetDJSGMenu(lngTemp, lngTemp)
                SetScheduleMenu_2017(lngTemp, lngTemp)

            Case 102
                SetFlatMenu_YuNan(lngTemp, lngTemp)

            Case 103
                SetLKMenu_YuNan(lngTemp, lngTemp)

            ' The Shanghai builders run first here, so the general scaffolding entries from
            ' SetJSJMenu are appended after theirs instead of starting at 0.
            Case 11
                SetMenuForShanghai_JSJ(lngTemp, lngTemp)
                SetMenuForShanghai_MB(lngTemp, lngTemp)
                SetJSJMenu(lngTemp, lngTemp)

            Case 12
                SetMenuForShanghai_MB(lngTemp, lngTemp)
                SetTempStructureMenu(lngTemp, lngTemp)
                SetMBMenu(lngTemp, lngTemp)
                SetXBeamMenu(lngTemp, lngTemp)

            Case 141
                SetMenuForShanghai_JSJ(lngTemp, lngTemp)
                SetJSJMenu(lngTemp, lngTemp)

            Case 142
                SetMenuForShanghai_MB(lngTemp, lngTemp)
                SetTempStructureMenu(lngTemp, lngTemp)
                SetMBMenu(lngTemp, lngTemp)
                SetXBeamMenu(lngTemp, lngTemp)

            Case 143
                SetMenuEstablishment(lngTemp, lngTemp)
                SetTdMenu(lngTemp, lngTemp)
                SetDzMenu(lngTemp, lngTemp)

            Case 144
                SetBigConMenu(lngTemp, lngTemp)
                SetConMenu(lngTemp, lngTemp)

            Case 145
                SetWaterMenu(lngTemp, lngTemp)

            Case 146
                SetTmpMenu(lngTemp, lngTemp)
                SetSteelFrameMenu(lngTemp, lngTemp)
                SetBianPoMenu(lngTemp, lngTemp)
                SetBaoPoMenu(lngTemp, lngTemp)
                SetFoundationMenu(lngTemp, lngTemp)
                SetCofferdamMenu(lngTemp, lngTemp)
                SetRopeJSMenu(lngTemp, lngTemp)
                SetTechnologyMenu(lngTemp, lngTemp)
                SetScheduleMenu(lngTemp, lngTemp)

            Case 901
                SetMenuForShanghai(lngTemp, lngTemp)
                SetJSJMenu(lngTemp, lngTemp)
                SetFlatMenu_YuNan(lngTemp, lngTemp)
                SetTempStructureMenu(lngTemp, lngTemp)
                SetMBMenu(lngTemp, lngTemp)
                SetTdMenu(lngTemp, lngTemp)
                SetDzMenu(lngTemp, lngTemp)
                SetXBeamMenu(lngTemp, lngTemp)
                SetBigConMenu(lngTemp, lngTemp)
                SetConMenu(lngTemp, lngTemp)
                SetBaoPoMenu(lngTemp, lngTemp)
                SetBianPoMenu(lngTemp, lngTemp)
                SetWaterMenu(lngTemp, lngTemp)
                SetTmpMenu(lngTemp, lngTemp)
                SetSteelFrameMenu(lngTemp, lngTemp)
                SetFoundationMenu(lngTemp, lngTemp)
                SetTechnologyMenu(lngTemp, lngTemp)
                SetScheduleMenu(lngTemp, lngTemp)

            Case 902
                SetTubeAndWellMenu(lngTemp, lngTemp)
                SetCofferdamMenu(lngTemp, lngTemp)
                SetSupportFrameMenu(lngTemp, lngTemp)
                SetRopeJSMenu(lngTemp, lngTemp)
                SetBaseMenu(lngTemp, lngTemp)
                SetZHYMenu(lngTemp, lngTemp)

                SetMBMenu_SH(lngTemp, lngTemp)
                SetMBMenu_ZheJiang(lngTemp, lngTemp)
                SetDJSGMenu(lngTemp, lngTemp)
                SetSZJSMenu(lngTemp, lngTemp)

            Case 903
                SetMenu2017(lngTemp, lngTemp)
                SetMBMenu_SH(lngTemp, lngTemp)
                SetFlatMenu_YuNan(lngTemp, lngTemp)
                SetLKMenu_YuNan(lngTemp, lngTemp)

            Case 200
                SetSZJSMenu(lngTemp, lngTemp)

            ' Type 909 matches type 101 except that it uses SetMenuMB_2017 instead of
            ' SetMenuMB_2020 and leaves out SetDJSGMenu.
            Case 909
                SetMenuJSJ_2017(lngTemp, lngTemp)
                SetMenuMB_2017(lngTemp, lngTemp)
                SetTdMenu_2017(lngTemp, lngTemp)
                SetMenuEstablishment_2017(lngTemp, lngTemp)
                SetDzMenu_2017(lngTemp, lngTemp)
                SetConMenu_2017(lngTemp, lngTemp)
                SetSZJSMenu_2017(lngTemp, lngTemp)
                SetBianPoMenu_2017(lngTemp, lngTemp)
                SetTmpMenu_2017(lngTemp, lngTemp)
                SetOthersMenu_2017(lngTemp, lngTemp)
                SetFoundationMenu_2017(lngTemp, lngTemp)
                SetTechnologyMenu_2017(lngTemp, lngTemp)
                SetScheduleMenu_2017(lngTemp, lngTemp)

            Case 999
                SetMenuJSJ_2017(lngTemp, lngTemp)

            ' Type 55 uses the exam builder below, which fills indices 0 to 15 and leaves lngTemp
            ' at 16.
            Case 55
                SetMenu_SanHaoExam(lngTemp, lngTemp)

        End Select
    End Sub

    ''' <summary>
    ''' Returns whether MenuId is allowed for product type gPType. Only type 1 restricts anything:
    ''' "12001" through "12013" pass and every other id fails. Every other type, including 4 and 89,
    ''' returns True for any id.
    ''' </summary>
    Public Function CheckMenu(ByVal gPType As Integer, ByVal MenuId As String) As Boolean
        ' The result defaults to True, so any type without a Case, or with an empty one, allows
        ' every id.
        Dim blMenu As Boolean = True
        Dim i As Short
        Select Case gPType
            Case 1
                ' Ids are compared as whole strings, so only an exact entry matches. For example,
                ' "12005" passes, while "012005" and "20023" do not.
                Dim SGSDMenu() As String = New String() {"12001", "12002", "12003", "12004", "12005", "12006", "12007", "12008", "12009", "12010", "12011", "12012", "12013"}
                ' UBound of this 13-element array is 12, so i runs from 0 to 12, well within
                ' Short.
                For i = 0 To UBound(SGSDMenu)
                    If MenuId = SGSDMenu(i) Then
                        blMenu = True
                        Return blMenu
                    End If
                Next i
                ' Reached only when the loop found no match, since a match returns immediately.
                blMenu = False

            ' Cases 4 and 89 have no body, so blMenu stays True and any id is allowed.
            Case 4
            Case 89
        End Select
        Return blMenu
    End Function

    ''' <summary>
    ''' Builds a short menu: a scaffolding group with eight calculations, then a formwork group with
    ''' six, 16 entries in all. Started at 0, it writes indices 0 to 15 and returns 16 through lngT.
    ''' The first parameter has no modifier, which in VB.NET means ByVal, as in SetJSJMenu.
    ''' </summary>
    Private Sub SetMenu_SanHaoExam(lngTemp As Long, ByRef lngT As Long)
        ' The caption goes in row 0 at the cursor. The letter after & inside the parentheses marks
        ' the item's access key.
        gMenuItem(0, lngTemp) = "脚手架(&J)"
        ' A group header's descriptor starts with "a" where items have an id. Its third field, 0,
        ' is the group number repeated by the items below, as in "20023,1,0,KJS".
        gMenuItem(1, lngTemp) = "a,1,0,1"
        ' The cursor moves only after both rows are set, so a caption and its descriptor always
        ' share one column.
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
        gMenuItem(0, lngTemp) = "满堂扣件脚手架计算(&W)"
        gMenuItem(1, lngTemp) = "20051,1,0,MTJS"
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

        ' Second group: the header and its six items all carry group number 1 in the third field.
        gMenuItem(0, lngTemp) = "模板(&M)"
        gMenuItem(1, lngTemp) = "a,1,1,1"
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
        gMenuItem(0, lngTemp) = "满堂楼板模板支架计算(&M)"
        gMenuItem(1, lngTemp) = "10019,1,1,MBZJ"
        lngTemp = lngTemp + 1
        ' Hands the next free index back to the caller. Without this assignment, the caller's
        ' counter would keep its old value and the next builder would overwrite these entries.
        lngT = lngTemp
    End Sub

    ''' <summary>
    ''' Builds the full scaffolding menu: 21 entries in group 0, then headed groups 12, 13 and 101,
    ''' 32 entries in all. Started at 0 it ends at 32. After other builders, as for type 11, it
    ''' starts wherever they stopped.
    ''' </summary>
    Private Sub SetJSJMenu(ByVal lngTemp As Long, ByRef lngT As Long)
        ' lngTemp is ByVal, so the increments below stay local until the final assignment to lngT.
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
        ' This item keeps group number 0 even though its id starts with 14, like the tool-scaffold
        ' items further down. An item's group comes from the third field, not from its id.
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
        gMenuItem(0, lngTemp) = "格构式型钢井架计算(&J)"
        gMenuItem(1, lngTemp) = "20022,1,0,GGJJ"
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
        ' From here to the end of group 0, the ids start with an uppercase "A". They differ from
        ' the lowercase header marker "a" only by letter case.
        gMenuItem(0, lngTemp) = "落地式脚手架方案(&D)"
        gMenuItem(1, lngTemp) = "A11202,1,0,LDSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式脚手架方案(&X)"
        gMenuItem(1, lngTemp) = "A11203,1,0,XTSD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式带联梁脚手架(&L)"
        gMenuItem(1, lngTemp) = "A11205,1,0,XTLD"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "碗扣式脚手架方案(&W)"
        gMenuItem(1, lngTemp) = "A11206,1,0,WKSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "悬挑式卸料平台(&P)"
        gMenuItem(1, lngTemp) = "A11204,1,0,XTPT"
        lngTemp = lngTemp + 1
        ' This header opens group 12, which the next three items repeat. Its fourth field is 0,
        ' where the group 0 header has 1.
        gMenuItem(0, lngTemp) = "碗扣脚手架(&W)"
        gMenuItem(1, lngTemp) = "a,1,12,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "满堂楼板模板支架计算(&M)"
        gMenuItem(1, lngTemp) = "13001,1,12,WBZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "落地式楼板模板支架计算(&B)"
        gMenuItem(1, lngTemp) = "13002,1,12,WGZJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "梁模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "13003,1,12,WGZJ"
        lngTemp = lngTemp + 1
        ' This header opens group 13, which holds the next two items.
        gMenuItem(0, lngTemp) = "工具式脚手架(&J)"
        gMenuItem(1, lngTemp) = "a,1,13,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "附着式升降脚手架(&M)"
        gMenuItem(1, lngTemp) = "14001,1,13,FQSJ"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "高处作业吊篮(&M)"
        gMenuItem(1, lngTemp) = "14003,1,13,DLJS"
        lngTemp = lngTemp + 1
        ' This header opens group 101, which holds the last three items. Group numbers here are 0,
        ' 12, 13 and 101, so items are tied to their header by value, not by position in a
        ' sequence.
        gMenuItem(0, lngTemp) = "承插型盘扣式脚手架(&P)"
        gMenuItem(1, lngTemp) = "a,1,101,0"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "承插型盘扣式钢管脚手架计算(&J)"
        gMenuItem(1, lngTemp) = "14006,1,101,PKJS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "承插型盘扣式梁模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "14007,1,101,PKLS"
        lngTemp = lngTemp + 1
        gMenuItem(0, lngTemp) = "承插型盘扣式板模板支架计算(&J)"
        gMenuItem(1, lngTemp) = "14008,1,101,PKBS"
        lngTemp = lngTemp + 1
        ' Returns an index 32 past where this builder started, ready for the next builder in
        ' setMenu.
        lngT = lngTemp
    End Sub


End Module
