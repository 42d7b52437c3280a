' Builds a formwork support-frame calculation book for floor slabs, unloading platforms or
' full-hall scaffolds, and beams by reading a numeric result file in sequence and writing headed
' sections into frmTestMyControl.MyRechTxt1. Write_Jing_Book opens CAL_XXXX.DAT in the work folder
' and reads a header that picks the book kind and the code family. It then calls section writers
' in a fixed order, each consuming its own run of values from the same file handle, so the order
' of calls must match the order of values in the file. Write_Book_Part emits one section against a
' file the caller already opened. The field bln and the global gfImp_XiShu carry the coefficient
' choice into the AppSlabJH calls, and WriteJiSuanShu is the entry point that releases the helper
' objects when finished.
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Jsj_SMB_High
    Inherits ClsBK
    ''' <summary>
    ''' Helper instance created with the object; WriteJiSuanShu sets it to Nothing once the book is
    ''' written.
    ''' </summary>
    Dim PowerBmp As InsertBmp = New InsertBmp
    ''' <summary>
    ''' Shared writer for the generic sections; the first argument of WriteBookFunction picks which
    ''' one (1, 3, 9, 10 or 11 here). After WriteJiSuanShu sets it to Nothing, no further writing
    ''' through this instance may use it.
    ''' </summary>
    Dim ComMB_Fun As AppSlabJH = New AppSlabJH
    '***************南宁改造*******************
    Dim fDeadL_XiShu As Single  '恒载系数
    Dim fLiveL_XiShu As Single  '活载系数
    '*******************************************
    Dim nMark_SB As Integer
    '***************公式法改造*****************
    Dim n_fXishu As Single = 1
    ''' <summary>
    ''' Flag passed with gfImp_XiShu into the coefficient-aware WriteBookFunction calls.
    ''' Write_Book_Part sets it from its caller, and Write_Jing_Book sets it while reading a beam
    ''' header.
    ''' </summary>
    Dim bln As Boolean
    ''' <summary>
    ''' Filled from the file in the beam branch just before the stability method code; it is read
    ''' there so the file position stays aligned.
    ''' </summary>
    Dim nMark_wind As Integer
    '*******************************************
    '*** 堆场荷载添加 ***
    Dim fShiGong As Single
    ''' <summary>
    ''' Set when Write_Jing_Book starts, from the "堆放荷载标准值" data item through Val, so a missing or
    ''' non-numeric entry becomes 0.
    ''' </summary>
    Dim fDuifang As Single
    '*******************
    Public Sub Write_Book_Com(ByVal nFileNum As Integer, ByVal strPath As String, ByVal nMM As Integer)

    End Sub
    ''' <summary>
    ''' Writes one section into an already-open result file, chosen by nMM: 1 slab plate, 2 slab
    ''' joists, 3 longitudinal tube, 4 WriteBookFunction mode 1, 5 mode 9, 6 clip anti-slip. Any
    ''' other nMM writes nothing and reads nothing. The file position must already sit at the start
    ''' of that section's values.
    ''' </summary>
    Public Sub Write_Book_Part(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String, ByVal nMM As Integer, ByVal mbln As Boolean)
        ' Stored in the field before dispatch so the shared helper calls, and any writer that
        ' reads bln, see the caller's choice.
        bln = mbln
        If nMM = 1 Then
            WriteSlabPlate(nFileNum, strWork, strPath)
        ElseIf nMM = 2 Then
            WriteSlabWood(nFileNum, strWork, strPath)
        ElseIf nMM = 3 Then
            WriteSlabGang0(nFileNum, strPath)
        ElseIf nMM = 4 Then
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nMM = 5 Then
            ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nMM = 6 Then
            WriteKouJian_FF(nFileNum, strPath)
        End If
    End Sub
    ''' <summary>
    ''' Top-level entry: writes the whole book, may add a closing statement, then releases both
    ''' helper objects. The instance cannot produce another book afterwards, because ComMB_Fun is
    ''' Nothing by then.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        Write_Jing_Book(strPath, strWork)
        ' When gblnOpt is set, a final line saying the frame calculation meets requirements is
        ' written after the book.
        If gblnOpt Then WriteW("架体计算满足要求！", True, True, True)
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub

    ''' <summary>
    ''' Reads strWork &amp; "CAL_XXXX.DAT" from start to end and writes the book section by section.
    ''' Every Input call and every writer call advances the same handle. Adding, removing or
    ''' reordering a call shifts every later value onto the wrong variable unless the file layout
    ''' changes in the same way.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        ' Reads the stacking-load value before the file is opened, so it does not depend on the
        ' result file's contents.
        fDuifang = Val(Data.GetData(Data.FindValue("堆放荷载标准值", "")))
        Dim nFileNum As Integer
        Dim strCAL_XXXX As String
        Dim nTyp As Integer
        Dim nMark_JiaoGui As Integer
        Dim nMark_YGName As Integer
        strCAL_XXXX = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns an unused handle number, and the label CloseFile releases it on both
        ' the normal path and the early exit.
        nFileNum = FreeFile()
        FileOpen(nFileNum, strCAL_XXXX, OpenMode.Input)
        ' Reset here because only the slab header supplies it. Platform and beam books therefore
        ' always see 0.
        nMark_nTypeYG = 0
        '***************导入结果表*****************
        With frmTestMyControl.MyRechTxt1
            ' The header's first two values are the book kind (1 slab, 2 platform or full-hall
            ' scaffold, anything else beam) and the code number. Both decide the titles, the
            ' sections and how many values are read later.
            Input(nFileNum, nMark_SB)
            Input(nFileNum, nMark_GuiFan)
            ' The header's third value differs by kind. Slab books carry a type code, kind 2
            ' carries nothing more, and beam books carry a coefficient.
            If nMark_SB = 1 Then
                Input(nFileNum, nMark_nTypeYG)
                If nMark_GuiFan = 4 Then
                    WriteT1("楼板模板碗扣钢管支撑架计算书")
                Else
                    WriteT1("楼板模板扣件钢管支撑架计算书")
                End If
            ElseIf nMark_SB = 2 Then
                ' Within kind 2, a global sign of 31 picks the unloading-platform title, and every
                ' other sign picks the full-hall scaffold title.
                If glngSign = 31 Then
                    WriteT1("落地式卸料平台扣件钢管支撑架计算书")
                Else
                    WriteT1("满堂扣件式钢管脚手架计算书")
                End If
            Else
                ' The coefficient is always read for beam books, but it only reaches gfImp_XiShu
                ' for codes 7, 8 and 9. Other codes force it back to 1 with bln False. For
                ' example, code 8 with a file value of 1.1 sets gfImp_XiShu to 1.1, while code 5
                ' with the same file value leaves it at 1.
                Input(nFileNum, n_fXishu)
                If nMark_GuiFan = 7 Or nMark_GuiFan = 8 Or nMark_GuiFan = 9 Then
                    gfImp_XiShu = n_fXishu
                    bln = True
                Else
                    gfImp_XiShu = 1
                    bln = False : End If
                If nMark_GuiFan = 4 Then
                    WriteT1("梁模板碗扣钢管支撑架计算书")
                Else
                    WriteT1("梁模板扣件钢管支撑架计算书")
                End If
            End If
            SetGreen_Color()
            WriteS_U_D(strTestVersionBookTitle, True)
            SetDefault()
            SetDefault()
            ' Consumes the basic-parameter block that follows the header, for every book kind,
            ' before any numbered section.
            WriteBasicValue(nFileNum, strPath, strWork)
            ' Slab and kind-2 books share the later sections (anti-slip, pole loads, stability,
            ' foundation, safety index). Only their opening sections differ.
            If nMark_SB = 1 Or nMark_SB = 2 Then '1---楼板模板计算书，2 落地式卸料平台
                If nMark_SB = 1 Then
                    SetHead_2()
                    .InsertLineString("一、模板面板计算")
                    SetDefault()
                    WriteSlabPlate(nFileNum, strWork, strPath)
                    ' Read after the plate section. It picks the support layout: 0 joists plus
                    ' transverse tube plus an optional longitudinal tube, 1 longitudinal plus
                    ' transverse tubes, 2 joists plus a support beam. Any other value writes no
                    ' sections 二 and 三 and moves straight on.
                    Input(nFileNum, nTyp)
                    '不同类型板不同
                    If nTyp = 0 Then
                        SetHead_2()
                        .InsertLineString("二、支撑龙骨的计算")
                        SetDefault()
                        WriteSlabWood(nFileNum, strWork, strPath)

                        SetHead_2()
                        .InsertLineString("三、横向支撑钢管计算")
                        SetDefault()
                        ' Slab calls to WriteBookFunction pass no coefficient or flag, unlike the
                        ' beam calls below.
                        ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath)

                        ' A value of 1 adds the longitudinal tube check. Any other value skips it,
                        ' and the flag's own value has still been consumed.
                        Input(nFileNum, nMark_JiaoGui)
                        If nMark_JiaoGui = 1 Then
                            SetHead_2()
                            .InsertLineString("　　纵向支撑钢管计算")
                            SetDefault()
                            ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath)
                        End If

                    ElseIf nTyp = 1 Then
                        SetHead_2()
                        .InsertLineString("二、纵向支撑钢管的计算")
                        SetDefault()
                        WriteSlabGang0(nFileNum, strPath)

                        SetHead_2()
                        .InsertLineString("三、横向支撑钢管计算")
                        SetDefault()
                        ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath)
                    ElseIf nTyp = 2 Then '南宁改造
                        SetHead_2()
                        .InsertLineString("二、支撑龙骨的计算")
                        SetDefault()
                        WriteSlabWood(nFileNum, strWork, strPath)

                        SetHead_2()
                        .InsertLineString("三、托梁的计算")
                        SetDefault()
                        ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath)
                    End If
                ElseIf nMark_SB = 2 Then
                    SetHead_2()
                    ' Kind 2 reuses the slab basic parameters, so section 一 is only a heading that
                    ' refers back to them.
                    .InsertLineString("一、基本计算参数[同上]")
                    SetDefault()
                    SetHead_2()
                    .InsertLineString("二、纵向支撑钢管的计算")
                    SetDefault()
                    WriteSlabGang1(nFileNum, strPath)

                    SetHead_2()
                    .InsertLineString("三、横向支撑钢管计算")
                    SetDefault()
                    ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath)
                End If

                ' Code 4, and slab type 2 otherwise, have no anti-slip section. Two values are
                ' still read and discarded so the file stays aligned with the later sections.
                If nMark_GuiFan = 4 Then
                    Input(nFileNum, nMark_JiaoGui)
                    Input(nFileNum, nMark_JiaoGui)
                Else
                    ' Because the anti-slip section is skipped here, the later headings move up
                    ' one number. Code 4 or type 2 gives 四 loads, 五 stability, 六 foundation, while
                    ' the other cases give 五, 六, 七.
                    If nTyp = 2 Then '南宁改造？？？
                        '不同类型寻址不同
                        Input(nFileNum, nMark_JiaoGui)
                        Input(nFileNum, nMark_JiaoGui)
                        .InsertLineString("")
                        SetDefault()
                    Else
                        SetHead_2()
                        .InsertLineString("四、扣件抗滑移的计算")
                        SetDefault()
                        WriteKouJian_FF(nFileNum, strPath)
                    End If
                End If

                SetHead_2()
                If nMark_GuiFan = 4 Then
                    .InsertLineString("四、立杆的稳定性计算荷载标准值")
                Else
                    If nTyp = 2 Then
                        .InsertLineString("四、立杆的稳定性计算荷载标准值")
                    Else
                        .InsertLineString("五、立杆的稳定性计算荷载标准值")
                    End If
                End If
                SetDefault()
                WriteSlabLoad(nFileNum, strPath)

                SetHead_2()
                If nMark_GuiFan = 4 Then
                    .InsertLineString("五、立杆的稳定性计算")
                Else
                    If nTyp = 2 Then
                        .InsertLineString("五、立杆的稳定性计算")
                    Else
                        .InsertLineString("六、立杆的稳定性计算")
                    End If
                End If

                SetDefault()
                '*******南宁改造*******
                '公式法改造
                If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then GoTo CloseFile

                ' Picks the pole-stability method. Values 0 and 5 both use WritePoleStability, 1
                ' writes three parts (stability, overturning, foundation deformation), and 6 uses
                ' WritePoleStability_JG. The slab branch passes 1 as the second argument to each
                ' of them. A value outside 0 to 6 writes nothing, yet the next value is still read
                ' as the foundation flag.
                Input(nFileNum, nMark_YGName)
                If CInt(nMark_YGName) = 0 Then
                    WritePoleStability(nFileNum, 1, strPath)
                ElseIf CInt(nMark_YGName) = 1 Then
                    '公式法改造
                    WriteShangHaiGuiFan_1(nFileNum, 1, strPath)
                    ' These two sub-headings have no number, so the numbered sequence stays the
                    ' same for every method choice.
                    Call SetHead_2() : .InsertLineString("　　支撑架抗倾覆计算") : SetDefault()
                    WriteShangHaiGuiFan_2(nFileNum, 1, strPath)
                    Call SetHead_2() : .InsertLineString("　　基础变形计算") : SetDefault()
                    WriteShangHaiGuiFan_3(nFileNum, 1, strPath)
                ElseIf CInt(nMark_YGName) = 2 Then
                    WriteZheJiangGuiFan(nFileNum, 1, strPath)
                ElseIf CInt(nMark_YGName) = 3 Then
                    WriteMoBanGuiFan(nFileNum, 1, strPath)
                ElseIf CInt(nMark_YGName) = 4 Then
                    WriteWanKouGuiFan(nFileNum, 1, strPath)
                ElseIf CInt(nMark_YGName) = 5 Then
                    WritePoleStability(nFileNum, 1, strPath)
                ElseIf CInt(nMark_YGName) = 6 Then
                    WritePoleStability_JG(nFileNum, 1, strPath)
                End If

                ' Only a value of 1 adds the foundation bearing section, and its number follows
                ' the same code 4 or type 2 shift as the earlier headings.
                Input(nFileNum, nMark_JiaoGui)
                If nMark_JiaoGui = 1 Then
                    SetHead_2()
                    If nMark_GuiFan = 4 Then
                        .InsertLineString("六、基础承载力计算")
                    Else
                        If nTyp = 2 Then
                            .InsertLineString("六、基础承载力计算")
                        Else
                            .InsertLineString("七、基础承载力计算")
                        End If
                    End If
                    SetDefault()
                    WriteBaseForce(nFileNum, strPath)
                End If

                .InsertLineString("")
                SetHead_2()
                .InsertLineString("综合安全系数指标验算")
                SetDefault()
                ' The last argument is 0 for slab and platform books and 1 for beam books. That is
                ' the only difference between the two closing safety-index calls.
                ComMB_Fun.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 0)
            Else
                '基本信息
                '梁侧板
                SetHead_2()
                .InsertLineString("一、模板面板计算")
                SetDefault()
                ' The beam branch starts with the plate section, then reads the beam-bottom
                ' support type that selects everything up to the anti-slip section.
                WriteBeamPlate(nFileNum, strWork, strPath)
                Input(nFileNum, nTyp)
                '梁底支撑龙骨
                If nTyp <= 3 Or nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                    SetHead_2()
                    .InsertLineString("二、梁底支撑龙骨的计算")
                    SetDefault()
                    Cal_Beam_Down_WoodTuo(nFileNum, nTyp, strWork, strPath)
                    '梁底支撑横梁
                    If nTyp <= 3 Then
                        SetHead_2()
                        .InsertLineString("三、梁底支撑钢管计算")
                        SetDefault()
                        SetBlackBold()
                        WriteT2("(一) 梁底支撑横向钢管计算")
                        .InsertLineString("") : SetDefault()
                        ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                        '梁底支撑纵梁
                        Input(nFileNum, nMark_JiaoGui)
                        SetBlackBold()
                        WriteT2("(二) 梁底支撑纵向钢管计算")
                        .InsertLineString("") : SetDefault()
                        ' The threshold here is greater than 1, unlike the slab branch, which
                        ' tests for exactly 1. Values of 1 or less print a note that the
                        ' longitudinal tube is only structural and needs no calculation.
                        If nMark_JiaoGui > 1 Then
                            ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                        Else
                            .InsertString("梁底支撑纵向钢管只起构造作用，无需要计算。")
                            .InsertLineString("")
                        End If
                    ElseIf nTyp = 8 Then
                        SetHead_2()
                        .InsertLineString("三、托梁的计算")
                        SetDefault()
                        ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                    ElseIf nTyp = 9 Then
                        SetHead_2()
                        .InsertLineString("三、托梁的计算")
                        SetDefault()
                        Dim Ratio_Woodl As Single
                        ' Read only for type 9. A value other than 1 adds a note that the
                        ' concentrated force on the support beam is multiplied by this ratio,
                        ' formatted to two decimals. For example, 1.5 prints as "1.50".
                        Input(nFileNum, Ratio_Woodl)
                        If Ratio_Woodl <> 1 Then
                            '如果"板规格设置"中的次楞布置方式是"片布置",提示作用于托梁的力需要乘以的倍数
                            .InsertString("考虑到托梁距离是上层龙骨距离的")
                            .InsertString(Format(Ratio_Woodl, "###0.00") + "倍，作用于托梁的集中力需要乘以此倍数。")
                            .InsertLineString("")
                        End If
                        ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                    End If

                ElseIf nTyp = 4 Then
                    SetHead_2()
                    .InsertLineString("二、梁底支撑龙骨的计算")
                    SetDefault()
                    ' Types 4 and 5 first call Write_MB_ProduceA and then a WriteBookFunction
                    ' section. Type 4 uses mode 3 inside section 二, and type 5 uses mode 10 as its
                    ' transverse-tube section.
                    Write_MB_ProduceA(nFileNum, strWork)

                    ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)

                    SetHead_2()
                    .InsertLineString("三、梁底支撑钢管计算")
                    SetDefault()
                    SetBlackBold()
                    .InsertString("(一) 梁底横向钢管计算")
                    .InsertLineString("") : SetDefault()

                    ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                    SetBlackBold()
                    .InsertString("(二) 梁底纵向钢管计算")
                    .InsertLineString("") : SetDefault()
                    ' For type 4 the longitudinal tube always uses WriteBeamSmallGan2, and no flag
                    ' is read for it.
                    WriteBeamSmallGan2(nFileNum, strWork, strPath)
                ElseIf nTyp = 5 Then
                    SetHead_2()
                    .InsertLineString("二、梁底横向钢管计算")
                    SetDefault()

                    Write_MB_ProduceA(nFileNum, strWork)

                    ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, gfImp_XiShu, bln)

                    Input(nFileNum, nMark_JiaoGui)
                    SetHead_2()
                    .InsertLineString("三、梁底纵向钢管计算")
                    SetDefault()
                    ' For type 5, a flag greater than 1 uses the generic mode-11 section, and
                    ' anything else falls back to WriteBeamSmallGan2.
                    If nMark_JiaoGui > 1 Then
                        ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                    Else
                        WriteBeamSmallGan2(nFileNum, strWork, strPath)
                    End If
                End If

                ' SetHead_2 runs before the branch, so on the code 4 path and the types 6 to 9
                ' path nothing, or only a blank line, follows it. Those paths read and discard two
                ' values in place of the anti-slip section.
                SetHead_2()
                If nMark_GuiFan = 4 Then
                    Input(nFileNum, nMark_YGName)
                    Input(nFileNum, nMark_YGName)
                Else
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        Input(nFileNum, nMark_YGName)
                        Input(nFileNum, nMark_YGName)
                        .InsertLineString("")
                        SetDefault()
                    Else
                        .InsertLineString("四、扣件抗滑移的计算")
                        SetDefault()
                        WriteKouJian_FF(nFileNum, strPath)
                    End If
                End If
                '公式法改造
                If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then GoTo CloseFile

                ' Two values come before the method sections: the wind value, then the method
                ' code, which selects the stability writers and their heading numbers.
                Input(nFileNum, nMark_wind)
                Input(nFileNum, nMark_YGName)
                If nMark_YGName = 0 Then '标准支架体型
                    SetHead_2()
                    ' Heading numbers depend on the type and on which sections were written. For
                    ' method 0, types 6 to 9 give 三 stability and 四 foundation, while other types
                    ' give 五 and 六.
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("三、立杆的稳定性计算")
                    Else
                        .InsertLineString("五、立杆的稳定性计算")
                    End If
                    SetDefault()
                    WritePoleStability(nFileNum, 2, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                            .InsertLineString("四、基础承载力计算")
                        Else
                            .InsertLineString("六、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce(nFileNum, strPath)
                    End If
                ElseIf nMark_YGName = 1 Then
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Then
                        .InsertLineString("四、立杆的稳定性计算")
                    Else
                        .InsertLineString("五、立杆的稳定性计算")
                    End If
                    SetDefault()
                    ' Methods 1 to 4 pass 0 as the second argument to their writer. Methods 0 and
                    ' 5 to 9 pass 2.
                    WriteShangHaiGuiFan_1(nFileNum, 0, strPath)

                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Then
                        .InsertLineString("五、支撑架抗倾覆计算")
                    Else
                        .InsertLineString("六、支撑架抗倾覆计算")
                    End If
                    SetDefault()
                    WriteShangHaiGuiFan_2(nFileNum, 0, strPath)

                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Then
                        .InsertLineString("六、基础变形计算")
                    Else
                        .InsertLineString("七、基础变形计算")
                    End If
                    SetDefault()
                    WriteShangHaiGuiFan_3(nFileNum, 0, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Then
                            .InsertLineString("七、基础承载力计算")
                        Else
                            .InsertLineString("八、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce(nFileNum, strPath)
                    End If
                ElseIf nMark_YGName = 2 Then
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Then
                        .InsertLineString("四、立杆的稳定性计算")
                    Else
                        .InsertLineString("五、立杆的稳定性计算")
                    End If
                    SetDefault()
                    WriteZheJiangGuiFan(nFileNum, 0, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Then
                            .InsertLineString("五、基础承载力计算")
                        Else
                            .InsertLineString("六、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce(nFileNum, strPath)
                    End If
                ElseIf nMark_YGName = 3 Then
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("三、立杆的稳定性计算")
                    Else
                        .InsertLineString("五、立杆的稳定性计算")
                    End If
                    SetDefault()
                    WriteMoBanGuiFan(nFileNum, 0, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                            .InsertLineString("四、基础承载力计算")
                        Else
                            .InsertLineString("六、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce(nFileNum, strPath)
                    End If
                ElseIf nMark_YGName = 4 Then
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Then
                        .InsertLineString("三、立杆的稳定性计算")
                    Else
                        .InsertLineString("四、立杆的稳定性计算")
                    End If
                    SetDefault()
                    WriteWanKouGuiFan(nFileNum, 0, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Then
                            .InsertLineString("四、基础承载力计算")
                        Else
                            .InsertLineString("五、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce(nFileNum, strPath)
                    End If
                ElseIf nMark_YGName = 5 Then
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("三、立杆的稳定性计算")
                    Else
                        .InsertLineString("五、立杆的稳定性计算")
                    End If
                    SetDefault()
                    WritePoleStability_SG(nFileNum, 2, strPath)

                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("四、模板支架整体稳定性计算")
                    Else
                        .InsertLineString("六、模板支架整体稳定性计算")
                    End If
                    SetDefault()
                    WriteFrameStability(nFileNum, 2, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                            .InsertLineString("五、基础承载力计算")
                        Else
                            .InsertLineString("七、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce(nFileNum, strPath)
                    End If
                ElseIf nMark_YGName = 6 Then
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("三、立杆的稳定性计算")
                    Else
                        .InsertLineString("五、立杆的稳定性计算")
                    End If
                    SetDefault()
                    WritePoleStability_JG(nFileNum, 2, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                            .InsertLineString("四、基础承载力计算")
                        Else
                            .InsertLineString("六、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce(nFileNum, strPath)
                    End If
                ElseIf nMark_YGName = 7 Or nMark_YGName = 8 Then
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("三、立杆的稳定性计算")
                    Else
                        .InsertLineString("五、立杆的稳定性计算")
                    End If
                    SetDefault()
                    ' Methods 7 and 8 use the National writers for stability, frame stability and
                    ' foundation bearing.
                    WritePoleStability_National(nFileNum, 2, strPath)

                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("四、模板支架整体稳定性计算")
                    Else
                        .InsertLineString("六、模板支架整体稳定性计算")
                    End If
                    SetDefault()
                    WriteFrameStability_National(nFileNum, 2, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                            .InsertLineString("五、基础承载力计算")
                        Else
                            .InsertLineString("七、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce_National(nFileNum, strPath)
                    End If
                ElseIf nMark_YGName = 9 Then '项目名称为“无锡CECS新规式2013”
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("三、立杆的稳定性计算")
                    Else
                        .InsertLineString("五、立杆的稳定性计算")
                    End If
                    SetDefault()
                    ' Method 9 uses the CECS pole-stability writer with the National
                    ' frame-stability writer, and the plain WriteBaseForce for foundation bearing.
                    WritePoleStability_CECS(nFileNum, 2, strPath)
                    SetHead_2()
                    If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                        .InsertLineString("四、模板支架整体稳定性计算")
                    Else
                        .InsertLineString("六、模板支架整体稳定性计算")
                    End If
                    SetDefault()
                    WriteFrameStability_National(nFileNum, 2, strPath)

                    Input(nFileNum, nMark_JiaoGui)
                    If nMark_JiaoGui = 1 Then
                        SetHead_2()
                        If nTyp = 6 Or nTyp = 7 Or nTyp = 8 Or nTyp = 9 Then
                            .InsertLineString("五、基础承载力计算")
                        Else
                            .InsertLineString("七、基础承载力计算")
                        End If
                        SetDefault()
                        WriteBaseForce(nFileNum, strPath)
                    End If
                End If
                SetHead_2()
                .InsertLineString("综合安全系数指标验算")
                SetDefault()
                ' The beam branch ends with the safety-index check for every method code. A method
                ' code outside 0 to 9 writes only this section after anti-slip.
                ComMB_Fun.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 1)
            End If
        End With

' Reached both at the normal end and from the early exit, so the handle from FreeFile is released
' on both paths.
CloseFile:
        FileClose(nFileNum)
    End Sub

End Class
