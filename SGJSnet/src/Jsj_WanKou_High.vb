Imports VB = Microsoft.VisualBasic
Imports TxUnite

''' <summary>
''' Writes the cuplock slab-formwork report into the shared rich-text control, reading every number
''' from the work file CAL_XXXX.DAT in one forward pass. The writers compute almost nothing
''' themselves. Results, coefficients and pass flags are read in the exact order the file holds
''' them, so adding, dropping or moving a single Input anywhere shifts every later section. A pass
''' flag of 1 means the check holds; any other value prints the failing text and clears gblnOpt.
''' </summary>
Public Class Jsj_WanKou_High
    Inherits ClsBK

    Dim NGk As Double, NQk As Double
    ''' <summary>
    ''' Inserts both the fixed BMP diagrams and the InsertLaDing symbol images. WriteJiSuanShu sets
    ''' it to Nothing when it finishes, so every picture call in this class relies on the instance
    ''' not having completed a report yet.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Used only in WriteBasicValue, where it turns the integer tube codes read from the work file
    ''' into the tube text that is printed. Its GetSteelTubeTypeWK calls take a second argument that
    ''' differs from line to line, so keep each pairing of code and argument as it stands.
    ''' </summary>
    Dim yFunc As New Jsj_Function
    ''' <summary>
    ''' Writes the sections this class hands off: plate section properties, the numbered book
    ''' functions, slab strength and the closing safety-index check. Each call receives the same
    ''' open file number, so whatever it reads counts as part of this class's file order.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    ''' <summary>
    ''' Dead-load partial factor, read in WriteBasicValue and copied into gfDeadL_XiShu. It is
    ''' printed in the axial-force formula, the N_w line and the factored loads of the beam writers.
    ''' As a Single field it holds 0 until WriteBasicValue has run, so any of those lines printed
    ''' earlier would show 0.00.
    ''' </summary>
    Dim fDeadL_XiShu As Single
    ''' <summary>
    ''' Live-load partial factor, read next to the dead factor and copied into gfLiveL_XiShu.
    ''' WriteSlabLoad, the N_w line, WriteSlabGang1 and Write_MB_ProduceA print this field.
    ''' WriteLianLoad, the wind-moment lines and the slab-strength loads print the global copy,
    ''' which carries the same value.
    ''' </summary>
    Dim fLiveL_XiShu As Single
    ''' <summary>
    ''' n_fXishu is printed as the structural importance factor in the nMark_GuiFan = 5 branches of
    ''' WriteBeamPlate and Write_MB_ProduceA.
    ''' </summary>
    Dim nMark_SB As Integer, n_fXishu As Single
    ''' <summary>
    ''' An Integer, not a Boolean. Only the value 1 turns on the wind text in WritePoleStability and
    ''' WriteFrameStability; 0 or any other value takes their silent branches, which read the same
    ''' number of fields.
    ''' </summary>
    Dim blnWind As Integer
    Dim fShiGong As Single
    ''' <summary>
    ''' Stacking load from project data, not from the work file. WriteBasicValue prints it as its
    ''' own line and subtracts it from the file's combined construction value, so both must be in
    ''' kN/m².
    ''' </summary>
    Dim fDuifang As Single

    ''' <summary>
    ''' Entry point: writes the title, then the body from the work file in strWork, then the closing
    ''' pass sentence. strPath is the folder that holds the BMP subfolder of fixed diagrams.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' The heading comes first so that it sits above everything Write_Jing_Book inserts into
        ' the shared control.
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        ' In this class gblnOpt is only ever set to False, by each failing check. The closing
        ' sentence therefore needs it True on entry and every check to pass.
        If gblnOpt Then
            WriteW("碗扣式模板支撑架计算满足要求！", True, True, True)
        End If
        ' Releases the picture and shared-section helpers. A second report from this same instance
        ' would fail at its first picture or shared section, so use a new instance per report.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub

    ''' <summary>
    ''' Writes the report title with WriteT1, then the version line in green. SetDefault afterwards
    ''' means the body from Write_Jing_Book starts in the normal style and colour.
    ''' </summary>
    Private Sub JSS_Title()
        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        Call WriteT1("碗扣式楼板模板支撑架计算书")
        Call SetGreen_Color()
        ' strTestVersionBookTitle is a shared string printed as is. Its green colour lasts only
        ' until SetDefault on the next line.
        Call WriteS_U_D(strTestVersionBookTitle, True, False)
        Call SetDefault()
        RT = Nothing
    End Sub

    ''' <summary>
    ''' Opens the work file and runs every section writer against it in file order.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)

        ' One Integer serves three flags in turn: the layout switch, the foundation flag and the
        ' slab-strength flag. Each value is used right after its read and before the next Input
        ' overwrites it.
        Dim nTestBook As Integer

        ' Taken from project data, not from the work file. Both stability writers read the same
        ' number of fields whichever value this has, so it switches printed text only and cannot
        ' put the file position out of step.
        blnWind = Val(getdata(FindValue("碗扣式是否计算风载2")))

        Dim nFileNum As Integer
        Dim strFile As String

        ' strWork is joined without a separator, so it must already end with one. strPath is used
        ' the same way for the BMP subfolder.
        strFile = strWork & "CAL_XXXX.DAT"
        ' FreeFile returns a file number not currently open, and every writer below receives that
        ' number. The order in which they are called is therefore the order in which they consume
        ' the file.
        nFileNum = FreeFile()
        ' Input mode is sequential. Each Input call takes the next field and converts it to the
        ' type of the variable passed, so the declared type of every variable in the writers is
        ' part of the record format. FileOpen throws when the file does not exist, which happens
        ' after the title has already been written.
        FileOpen(nFileNum, strFile, OpenMode.Input)
        ' Read only in layout 0, where it decides whether the longitudinal-tube section prints and
        ' reads its record.
        Dim nTp_LrJg As Integer

        Dim RT As MyRechTxt2
        ' Every writer fetches the same shared control from frmTestMyControl, so headings inserted
        ' here and body text inserted by the writers land in one continuous document.
        RT = frmTestMyControl.MyRechTxt1

        ' Must be the first reader. It consumes the header and sets the partial factors and γ0
        ' used by every later section.
        Call WriteBasicValue(nFileNum, strPath, strWork)

        ' Each numbered heading follows the same bracket: SetHead_2 sets the heading style,
        ' InsertLineString writes the heading, and SetDefault restores the body style before the
        ' writer prints. Dropping SetDefault would leave the section body in heading style.
        Call SetHead_2()
        RT.InsertLineString("一、模板面板计算")
        Call SetDefault()
        ' WriteSlabPlate reads its own model flag first, then loads, section and checks. The
        ' layout switch below must come after all of its fields.
        Call WriteSlabPlate(nFileNum, strWork, strPath)        '模板面板计算

        ' Layout switch for sections two and three. 0 prints secondary joists, transverse tubes
        ' and, when the next flag is 1, longitudinal tubes. 1 prints longitudinal then transverse
        ' tubes. 2 prints joists and the top support beam. Any other value prints and reads
        ' neither section, so the file must then hold no fields for them.
        Input(nFileNum, nTestBook)
        If nTestBook = 0 Then
            Call SetHead_2()
            RT.InsertLineString("二、支撑次龙骨的计算")
            Call SetDefault()
            ' Secondary joists: the joist record begins with a text field and then the sixteen
            ' WriteLianLoad values.
            Call WriteSlabWood(nFileNum, strWork, strPath)           '支撑次龙骨计算
            Call SetHead_2()
            RT.InsertLineString("三、横向支撑钢管计算")
            Call SetDefault()
            ' gfImp_XiShu is the γ0 read in WriteBasicValue. The first argument chooses which book
            ' function ComMB_Fun writes and reads, and the choice here must match the record the
            ' file holds at this point.
            Call ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, gfImp_XiShu, True)
            ' This flag is in the file only for layout 0; the other layouts move straight on to
            ' the load section.
            Input(nFileNum, nTp_LrJg)
            If nTp_LrJg = 1 Then
                Call SetHead_2()
                RT.InsertLineString("　　纵向支撑钢管计算")
                Call SetDefault()
                Call ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, gfImp_XiShu, True)
            End If
        ElseIf nTestBook = 1 Then
            Call SetHead_2()
            RT.InsertLineString("二、纵向支撑钢管的计算")
            Call SetDefault()
            ' WriteSlabGang0 reads a text field, the plate section, the load block and the
            ' three-span M, Q and N lines, then the bending and deflection verdicts.
            Call WriteSlabGang0(nFileNum, strPath)           '纵向钢管的计算
            Call SetHead_2()
            RT.InsertLineString("三、横向支撑钢管计算")
            Call SetDefault()
            ' Layout 1 passes a different book-function number for the transverse tube than layout
            ' 0 does, so the transverse record differs between the two layouts.
            Call ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath, gfImp_XiShu, True)
        ElseIf nTestBook = 2 Then
            Call SetHead_2()
            RT.InsertLineString("二、支撑次龙骨的计算")
            Call SetDefault()
            ' Layout 2 uses the same joist writer as layout 0, so its joist record has the same
            ' shape.
            Call WriteSlabWood(nFileNum, strWork, strPath)           '支撑次龙骨计算
            Call SetHead_2()
            RT.InsertLineString("三、托梁的计算")
            Call SetDefault()
            ' nMark_Txt 1 names the member 托梁 and takes its computed moment, shear and deflection
            ' pictures from the LBEAM files in strWork.
            Call WriteTuoL_DuoKua(1, nFileNum, strWork, strPath)
        End If
        Call SetHead_2()
        RT.InsertLineString("四、立杆的稳定性计算荷载标准值")
        Call SetDefault()
        ' The load, pole-stability and frame-stability sections run for every layout, after the
        ' layout-specific ones.
        Call WriteSlabLoad(nFileNum, strPath)          '楼板立杆的稳定性计算荷载标准值
        Call SetHead_2()
        RT.InsertLineString("五、立杆的稳定性计算")
        Call SetDefault()
        ' The pole record is always consumed here. Whether the wind part is printed depends only
        ' on blnWind, read at the top of this method.
        Call WritePoleStability(nFileNum, 1, strPath)          '碗扣部分立杆的稳定性计算
        Call SetHead_2()
        RT.InsertLineString("六、碗扣式模板支架整体稳定性计算")
        Call SetDefault()
        ' The frame record is read in full whatever blnWind is. The foundation flag that follows
        ' is therefore always the next field.
        Call WriteFrameStability(nFileNum, 1, strPath)          '碗扣式模板支架整体稳定性计算

        ' nTestBook is reused here as the foundation-check flag and below as the slab-strength
        ' flag. Both flags are read whether or not their section prints.
        Input(nFileNum, nTestBook)
        If nTestBook = 1 Then '输出基础承载力计算
            Call SetHead_2()
            RT.InsertLineString("七、基础承载力计算")
            Call SetDefault()
            ' WriteBaseForce decides its own verdict from two values it reads. It does not use a
            ' pass flag from the file.
            Call WriteBaseForce(nFileNum, strPath)
        End If
        Input(nFileNum, nTestBook)
        If nTestBook = 1 Then
            Call SetHead_2()
            RT.InsertLineString("")
            RT.InsertLineString("楼板强度的计算")
            Call SetDefault()
            ' Slab strength is written by ComMB_Fun's y_WriteSlabQiangDu, not by this class's
            ' private WriteSlabQiangDu, so the record shape is the one that method expects.
            Call ComMB_Fun.y_WriteSlabQiangDu(1, nFileNum, strPath)
        End If
        Call SetHead_2()
        RT.InsertLineString("综合安全系数指标验算")
        Call SetDefault()
        ' This is the last reader for every layout, and the file is closed right after it. Any
        ' field left after its record is never read.
        Call ComMB_Fun.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 1)

        RT = Nothing

        ' Every writer above reads through this one handle, so the call order in this method is
        ' the file order.
        FileClose(nFileNum)
    End Sub

    ''' <summary>
    ''' Prints the code list and input parameters and sets the partial factors and γ0 that every
    ''' later section uses.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        ' In VB.NET a shared As clause applies to every name before it, so nWork is a String as
        ' well. It holds the tube description returned by yFunc.
        Dim nWork, strMess As String, nTp_LrJg As Integer

        ' Most of these Singles are scratch slots reused for unrelated values as the record moves
        ' on. What a slot holds at a given moment depends on the last Input into it, not on its
        ' name.
        Dim nTp_BC As Integer
        Dim fHK As Single, fPoleH As Single, XinJh As Single
        Dim nMk_TPJH As Integer
        Dim ff0 As Single, fW As Single, fEL As Single
        Dim I_NbLj As Integer
        Dim fBD As Single, fJByd As Single, ff2 As Single
        Dim nBig_Small As Integer
        Dim fChaoGao_Par As Single

        ' Cleared before the text read, so a failed read cannot leave stale text from another call
        ' in strMess.
        strMess = ""

        ' Val returns 0 for text that does not start with a number. If the project entry is
        ' missing or not numeric, no stacking load prints and the construction line shows the
        ' file's full combined value.
        fDuifang = Val(getdata(FindValue("碗扣式堆放荷载")))

        ' Leading text field of the record, consumed so the numbers after it line up.
        Input(nFileNum, strMess)

        ' nMark_GuiFan is shared outside this class. Here 0, 2 and any other value choose the code
        ' list. WriteBeamPlate and Write_MB_ProduceA test it for 3 and 5 to print an importance
        ' factor in their load lines.
        Input(nFileNum, nMark_GuiFan)
        ' gfImp_XiShu is the γ0 that later sections print and multiply into their bending and
        ' stability stresses. nMark_GuiFan picks the code list and the load-combination text
        ' below.
        Input(nFileNum, gfImp_XiShu)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        ' A blank line separating the title block from the code list.
        RT.InsertLineString("")

        ' Kept both in class fields and in the shared globals. WriteSlabLoad and the N_w line use
        ' the fields, while WriteLianLoad and the wind moment lines use the globals, so this
        ' method must run before any of them.
        Input(nFileNum, fDeadL_XiShu)
        Input(nFileNum, fLiveL_XiShu)
        ' fSteelT_Str300 is the pole steel strength and fSteelT_Strength the horizontal-tube
        ' strength. Both are shared values, and the longitudinal-tube verdicts quote
        ' fSteelT_Strength as their limit.
        Input(nFileNum, fSteelT_Str300)
        Input(nFileNum, fSteelT_Strength)
        '将读取的值赋于全局变量

        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        ' Bold subheading with SetHead_2, then SetDefault, so the code list prints in body style.
        Call SetHead_2()
        RT.InsertLineString("依据规范:")
        Call SetDefault()

        ' 0 lists the unified scaffold standard and the cuplock code. 2 adds the general codes and
        ' the reliability standard. Any other value lists only the cuplock code. The common list
        ' below follows in every case.
        If nMark_GuiFan = 0 Then
            RT.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016")
            RT.InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016")
        ElseIf nMark_GuiFan = 2 Then
            ' For code 2 the three general codes come from yGuifan lookups by key rather than from
            ' literal text. WriteZWL prints the returned string as a line.
            Call WriteZWL(yGuifan("GB55023"))
            Call WriteZWL(yGuifan("GB55006"))
            Call WriteZWL(yGuifan("GB55005"))
            RT.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018")
            RT.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016")
            RT.InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016")
        Else
            RT.InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2016")
        End If
        ' Code 2 already listed the general scaffold code through its yGuifan lookup. This literal
        ' is written only for the other codes, so the code never appears twice.
        If nMark_GuiFan <> 2 Then Call WriteZWL("《施工脚手架通用规范》GB55023-2022")
        ' This common tail of six codes follows every branch above.
        RT.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008")
        RT.InsertLineString("《建筑结构荷载规范》GB50009-2012")
        RT.InsertLineString("《钢结构设计标准》GB50017-2017")
        RT.InsertLineString("《混凝土结构设计规范》GB50010-2010")
        RT.InsertLineString("《建筑地基基础设计规范》GB50007-2011")
        RT.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011")

        ' The parameter block starts here. Each value is printed as soon as it is read, in file
        ' order.
        Call SetHead_2()
        RT.InsertLineString("计算参数:")
        Call SetDefault()
        ' Both printed strengths are the stored values divided by this factor; for example, 300
        ' with a factor of 1.20 prints 250.00. A zero factor gives an infinite Single value, not
        ' an error.
        Input(nFileNum, fChaoGao_Par) '钢管强度折减系数
        ' Both strengths are printed with two decimals followed by a superscript 2 from
        ' WriteUpNote, which together form the unit N/mm².
        RT.InsertString("碗扣式支架立杆钢管强度为" & Format(fSteelT_Str300 / fChaoGao_Par, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertString("，水平杆钢管强度为" & Format(fSteelT_Strength / fChaoGao_Par, "###0.00") & " N/mm")
        Call WriteUpNote("2")
        RT.InsertLineString("，")
        RT.InsertLineString("钢管强度折减系数取" & Format(fChaoGao_Par, "###0.00") & "。")
        RT.InsertLineString("架体结构重要性系数取" & Format(gfImp_XiShu, "###0.00") & "。")

        ' The support height is printed with one decimal, so 12.35 m shows as 12.4 m.
        Input(nFileNum, fPoleH)
        RT.InsertLineString("模板支架搭设高度为" & Format(fPoleH, "###0.0") & "m，")

        ' Decides below whether the inner-joist line prints (any value but 1) and whether an extra
        ' text field follows (2 only). It sits here because it precedes the spacing values in the
        ' file.
        Input(nFileNum, I_NbLj)

        ' fBD takes three values in turn: longitudinal spacing b, transverse spacing l and step h.
        ' Each is printed before the next read overwrites it.
        Input(nFileNum, fBD)
        RT.InsertString("立杆的纵距 b=" & Format(fBD, "###0.00") & "m，")
        Input(nFileNum, fBD)
        RT.InsertString("立杆的横距 l=" & Format(fBD, "###0.00") & "m，")
        Input(nFileNum, fBD)
        RT.InsertLineString("脚手架步距 h=" & Format(fBD, "###0.00") & "m。")

        ' Five tube codes follow. The first four are printed through GetSteelTubeTypeWK as the
        ' general tube specification and the pole, transverse and longitudinal tube choices.
        Input(nFileNum, nTp_LrJg)
        nWork = yFunc.GetSteelTubeTypeWK(nTp_LrJg, 3)

        RT.InsertLineString("钢管规格：" & nWork & ";")

        Input(nFileNum, nTp_LrJg)
        nWork = yFunc.GetSteelTubeTypeWK(nTp_LrJg, 0)

        RT.InsertLineString("立杆钢管类型选择：" & nWork & ";")

        Input(nFileNum, nTp_LrJg)
        nWork = yFunc.GetSteelTubeTypeWK(nTp_LrJg, 1)

        RT.InsertLineString("横向水平杆钢管类型选择：" & nWork & ";")

        Input(nFileNum, nTp_LrJg)
        nWork = yFunc.GetSteelTubeTypeWK(nTp_LrJg, 1)

        RT.InsertLineString("纵向水平杆钢管类型选择：" & nWork & ";")

        ' The fifth code is converted with GetSteelTubeType, but nothing is printed for it. Its
        ' read keeps the panel values that follow in line.
        Input(nFileNum, nTp_LrJg)
        nWork = yFunc.GetSteelTubeType(nTp_LrJg, 1)

        ' Panel thickness, shear strength, bending strength and elastic modulus, in this order.
        ' The labels they are printed under follow the same order.
        Input(nFileNum, fBD)
        Input(nFileNum, fW)
        Input(nFileNum, fHK)
        Input(nFileNum, fEL)
        ' InsertString does not end the line. The superscript from WriteUpNote attaches to the
        ' preceding N/mm, and InsertLineString("") finally closes the panel line.
        RT.InsertString("面板厚度" & Format(fBD, "###0.00") & "mm，剪切强度")
        RT.InsertString(Format(fW, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertString("，抗弯强度" & Format(fHK, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertString("，弹性模量" & Format(fEL, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertString("。")
        RT.InsertLineString("")
        ' Cleared before the read. It holds the joist section text that is printed after 内龙骨采用
        ' when I_NbLj is not 1.
        Dim strM_Sect As String
        strM_Sect = ""
        ' These six fields are always read, even when I_NbLj is 1 or the lumber line is skipped,
        ' so this part of the record has a fixed shape.
        Input(nFileNum, strM_Sect)
        Input(nFileNum, nBig_Small)
        Input(nFileNum, nMk_TPJH)
        Input(nFileNum, fW)
        Input(nFileNum, fHK)
        Input(nFileNum, fEL)
        If I_NbLj <> 1 Then
            ' nMk_TPJH is an Integer printed with two decimals, so a spacing of 300 prints as
            ' 300.00 mm.
            RT.InsertLineString("内龙骨采用" & strM_Sect & "，间距" & Format(nMk_TPJH, "###0.00") & "mm，")
            ' Only 100 prints the lumber shear, bending and modulus values; for any other value
            ' they are read but not printed.
            If nBig_Small = 100 Then
                RT.InsertString("木方剪切强度")
                RT.InsertString(Format(fW, "###0.00") & "N/mm")
                Call WriteUpNote("2")
                RT.InsertString("，抗弯强度" & Format(fHK, "###0.00") & "N/mm")
                Call WriteUpNote("2")
                RT.InsertString("，弹性模量" & Format(fEL, "###0.00") & "N/mm")
                Call WriteUpNote("2")
                RT.InsertString("。")
                RT.InsertLineString("")
            End If
        End If
        ' Only for 2 does the file carry this extra text field. For other values the next read is
        ' the load block.
        If I_NbLj = 2 Then
            Input(nFileNum, strMess)
            RT.InsertString(strMess & "。")
            RT.InsertLineString("")
        End If

        ' Load block: formwork weight, concrete and rebar weight, a third value that is read but
        ' not printed, and the combined construction-plus-stacking value.
        Input(nFileNum, fW)
        Input(nFileNum, fHK)
        Input(nFileNum, fEL)
        Input(nFileNum, fBD)
        ' The concrete line ends with a superscript 3 (kN/m³), while the formwork line uses 2
        ' (kN/m²).
        RT.InsertString("模板自重" & Format(fW, "###0.00") & "kN/m")
        Call WriteUpNote("2")
        RT.InsertString("，混凝土钢筋自重" & Format(fHK, "###0.00") & "kN/m")
        Call WriteUpNote("3")
        RT.InsertLineString("。")
        ' The file's fourth value is construction load plus stacking load. fDuifang, read from
        ' project data at the top, is subtracted to show the construction part: 3.00 − 1.00 prints
        ' 2.00.
        RT.InsertString("施工均布荷载标准值" & Format(fBD - fDuifang, "###0.00") & "kN/m")
        Call WriteUpNote("2")
        RT.InsertString("，堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m")
        Call WriteUpNote("2")
        RT.InsertLineString("。")

        ' The three foundation values are read whatever nTp_BC is; only 1 prints them.
        Input(nFileNum, nTp_BC)
        Input(nFileNum, fW)
        Input(nFileNum, fHK)
        Input(nFileNum, fEL)

        If nTp_BC = 1 Then
            ' The bearing value prints with no decimals and the area with three, so 120.4 prints
            ' as 120 and 0.25 as 0.250.
            RT.InsertString("地基承载力特征值" & Format(fW, "###0") & "kN/m")
            Call WriteUpNote("2")
            RT.InsertString("，基础底面扩展面积" & Format(fHK, "###0.000") & "m")
            Call WriteUpNote("2")
            RT.InsertString("，地基承载力调整系数" & Format(fEL, "###0.00") & "。")
            RT.InsertLineString("")
        End If
        ' WriteSpace indents the picture, and SetDefault after it restores the style before the
        ' caption.
        Call WriteSpace(32)

        ' strPath is joined to the BMP subfolder with + and no separator, so it must end with one.
        ' The two 100 arguments are passed to Pow_InsertBmpFile unchanged for both diagrams.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlabPK.BMP", 100, 100)
        Call SetDefault()
        RT.InsertLineString("                  图  碗扣式楼板支撑架立面简图")

        Call WriteSpace(32)

        ' The second fixed diagram, with its caption written by InsertString and closed by an
        ' empty InsertLineString.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\SlabHigh2.BMP", 100, 100)
        Call SetDefault()
        RT.InsertString("                  图  楼板支撑架立杆稳定性荷载计算单元")
        RT.InsertLineString("")
        Call SetDefault()

        ' All eight combination values are read before the code choice, so code 2, which prints
        ' fixed factors, still moves past them.
        Input(nFileNum, ff0)
        Input(nFileNum, fW)
        Input(nFileNum, fHK)
        Input(nFileNum, fEL)

        ' XinJh is the variable load that the printed formulas multiply by fEL. ff2 is the
        ' permanent-only factor printed after 1.35×.
        Input(nFileNum, XinJh)
        Input(nFileNum, ff2)
        Input(nFileNum, fBD)
        Input(nFileNum, fJByd)
        ' For code 2 the printed factors 1.3 and 1.5 are fixed text. The factors later sections
        ' actually print are still fDeadL_XiShu and fLiveL_XiShu from the file.
        If nMark_GuiFan = 2 Then
            RT.InsertLineString("依据《建筑结构可靠性设计统一标准》GB50068-2018规定：")
            RT.InsertLineString("永久荷载分项系数取1.3，可变荷载分项系数取1.5")
        Else
            RT.InsertString("按照碗扣新规范4.3条规定确定荷载组合分项系数如下：")
            RT.InsertLineString("")
            ' Printed as 1.2×(a×b+c)+d×e, with the result fBD taken from the file, not recomputed.
            ' With 0.12, 25.10, 0.30, 1.40 and 3.00 it reads 1.2×(3.012+0.30)+4.20 = 8.174.
            RT.InsertString("由可变荷载效应控制的组合S=")
            RT.InsertString("1.2×(" & Format(ff0, "###0.00") & "×")
            RT.InsertString(Format(fW, "###0.00") & "+")
            RT.InsertString(Format(fHK, "###0.00") & ")+")
            RT.InsertString(Format(fEL, "###0.00") & "×")
            RT.InsertString(Format(XinJh + 0, "###0.00") & "=")
            RT.InsertString(Format(fBD, "###0.000") & "kN/m")
            Call WriteUpNote("2")
            RT.InsertLineString("")
            ' Printed as 1.35×a×b+0.7×d×e, with the result fJByd from the file. With a = 0.12 and
            ' the numbers above: 1.35×3.012 + 0.7×4.20 = 4.066 + 2.940 = 7.006.
            RT.InsertString("由永久荷载效应控制的组合S=")
            RT.InsertString("1.35×" & Format(ff2, "###0.00") & "×")
            RT.InsertString(Format(fW, "###0.00") & "+")
            RT.InsertString("0.7×" & Format(fEL, "###0.00") & "×")
            RT.InsertString(Format(XinJh + 0, "###0.00") & "=")
            RT.InsertString(Format(fJByd, "###0.000") & "kN/m")
            Call WriteUpNote("2")
            RT.InsertLineString("")
            ' Strictly greater, so on a tie the permanent-controlled factors 1.35 and 0.7× are
            ' reported.
            If fBD > fJByd Then
                RT.InsertLineString("由于可变荷载效应控制的组合S最大，")
                ' The permanent factor is the fixed text 1.2, while the variable factor shown is
                ' whatever fEL the file holds.
                RT.InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(fEL, "###0.00"))
                RT.InsertLineString("")
            Else
                RT.InsertLineString("由于永久荷载效应控制的组合S最大，")
                RT.InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(fEL, "###0.00"))
                RT.InsertString("=" & Format(0.7 * fEL, "###0.00"))
                RT.InsertLineString("")
            End If
        End If
        ' For a 48 mm tube with a 42 mm bore: D⁴−d⁴ = 5308416−3111696 = 2196720. That gives I =
        ' π×2196720/64 ≈ 107830 mm⁴ and W = π×2196720/(32×48) ≈ 4493 mm³.
        Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)

        ' Only the local reference is released. The shared control keeps everything written.
        RT = Nothing

    End Sub

    ''' <summary>
    ''' Prints the loads behind pole stability: pipe, formwork and slab self-weights, the live load
    ''' and the axial-force formula. It reads a text field and then five numeric groups in fixed
    ''' order; every total is the file's value.
    ''' </summary>
    Private Sub WriteSlabLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        ' A local text slot for the record's leading field. It is unrelated to the strWork folder
        ' passed to other writers.
        Dim strWork As String
        Dim f0 As Single, fW As Single, fHK As Single
        Dim ff0 As Single, fBD As Single

        strWork = ""

        ' Leading text field of the load record, consumed so the numbers after it line up.
        Input(nFileNum, strWork)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        ' A blank line, then the sentence listing the dead, live and wind loads.
        RT.InsertLineString("")
        RT.InsertString("作用于模板支架的荷载包括静荷载、活荷载和风荷载。")
        RT.InsertLineString("")
        ' SetBlackBold applies only to the subheading, and SetDefault restores body style before
        ' the first load line.
        Call SetBlackBold()
        RT.InsertString("1.静荷载标准值包括以下内容：")
        RT.InsertLineString("")
        RT.InsertLineString("")
        Call SetDefault()

        ' N_G1 is printed as a×b = result, three reads. For example 0.150 × 12.000 = 1.800 kN. The
        ' product is the file's value.
        Input(nFileNum, f0)
        Input(nFileNum, fW)
        Input(nFileNum, fBD)
        RT.InsertString("(1)脚手架钢管的自重(kN)：")
        RT.InsertLineString("")
        Call WriteSpace(12)
        RT.InsertString("N")
        Call WriteDownNote("G1")
        RT.InsertString(" = " & Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fW, "###0.000"))
        RT.InsertString("=" & Format(fBD, "###0.000") & "kN")
        RT.InsertLineString("")

        RT.InsertString("钢管的自重计算参照碗扣式规范JGJ166-2017。")
        RT.InsertLineString("")

        ' N_G2 takes four reads, three factors and the result, for example 0.300 × 0.900 × 0.900 =
        ' 0.243 kN.
        Input(nFileNum, f0)
        Input(nFileNum, fW)
        Input(nFileNum, fHK)
        Input(nFileNum, fBD)
        RT.InsertString("(2)模板的自重(kN)：")
        RT.InsertLineString("")

        Call WriteSpace(12)
        RT.InsertString("N")
        Call WriteDownNote("G2")
        RT.InsertString(" = " & Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fW, "###0.000") & "×")
        RT.InsertString(Format(fHK, "###0.000"))
        RT.InsertString("=" & Format(fBD, "###0.000") & "kN")
        RT.InsertLineString("")

        ' N_G3 takes five reads, four factors and the result, for example 25.100 × 0.120 × 0.900 ×
        ' 0.900 = 2.440 kN.
        Input(nFileNum, f0)
        Input(nFileNum, fW)
        Input(nFileNum, fHK)
        Input(nFileNum, ff0)

        Input(nFileNum, fBD)
        RT.InsertString("(3)钢筋混凝土楼板自重(kN)：")
        RT.InsertLineString("")

        Call WriteSpace(12)
        RT.InsertString("N")
        Call WriteDownNote("G3")
        RT.InsertString(" = " & Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fW, "###0.000") & "×")
        RT.InsertString(Format(fHK, "###0.000") & "×")
        RT.InsertString(Format(ff0, "###0.000"))
        RT.InsertString("=" & Format(fBD, "###0.000") & "kN")
        RT.InsertLineString("")

        RT.InsertLineString("")

        ' Only the total N_G is read. The sum of the three parts is printed symbolically, so the
        ' number comes from the file and is not added up here.
        Input(nFileNum, fBD)
        RT.InsertString("经计算得到，静荷载标准值 N")
        Call WriteDownNote("G")
        RT.InsertString(" = (N")
        Call WriteDownNote("G1")
        RT.InsertString("+N")
        Call WriteDownNote("G2")
        RT.InsertString("+N")
        Call WriteDownNote("G3")
        RT.InsertString(") = " & Format(fBD, "###0.000") & "kN。")
        RT.InsertLineString("")

        Call SetBlackBold()
        RT.InsertString("2.活荷载为施工荷载标准值与堆放产生的荷载。")
        RT.InsertLineString("")
        Call SetDefault()
        ' Five values: construction load, stacking load, two factors and the result N_Q, matching
        ' the printed (a+b)×c×d.
        Input(nFileNum, f0)
        Input(nFileNum, fW)
        Input(nFileNum, fHK)
        Input(nFileNum, ff0)
        Input(nFileNum, fBD)
        RT.InsertString("经计算得到，活荷载标准值 N")
        Call WriteDownNote("Q")
        ' N_Q = (construction + stacking) × two further factors. For example,
        ' (2.000+1.000)×0.900×1.200 = 3.240 kN; the printed result is still the file's.
        RT.InsertString(" = (" & Format(f0, "###0.000") & "+")
        RT.InsertString(Format(fW, "###0.000") & ")×")
        RT.InsertString(Format(fHK, "###0.000") & "×")
        RT.InsertString(Format(ff0, "###0.000"))
        RT.InsertString("=" & Format(fBD, "###0.000") & "kN")
        RT.InsertLineString("")

        Call SetBlackBold()
        RT.InsertString("3.不考虑风荷载时,立杆的轴向压力设计值计算公式")
        RT.InsertLineString("")
        Call SetDefault()
        ' The formula is printed with symbols only, N = γG·N_G + γQ·N_Q; no numbers are
        ' substituted.
        RT.InsertString("                 N = ")
        ' The partial factors are the class fields set in WriteBasicValue, so that method must
        ' have run before this one.
        RT.InsertString(Format(fDeadL_XiShu, "###0.00") & "N")
        Call WriteDownNote("G")
        RT.InsertString(" + ")
        RT.InsertString(Format(fLiveL_XiShu, "###0.00") & "N")
        Call WriteDownNote("Q")
        RT.InsertLineString("")
        RT.InsertLineString("")
        RT.InsertLineString("")
        RT = Nothing
    End Sub

    ''' <summary>
    ''' Prints the beam-bottom member checks. After a leading text field, nTP_Zhi picks which
    ''' beam-load block and numbered ComMB_Fun book functions follow, so it decides the record
    ''' shape. Values 4 and 5, and any value above 9 other than the ones listed, print nothing and
    ''' read only the text field. Each book function gets 1 and False as its last two arguments.
    ''' </summary>
    Private Sub Cal_Beam_Down_WoodTuo(ByVal nFileNum As Integer, ByVal nTP_Zhi As Integer, _
                      ByVal strWork As String, ByVal strPath As String)

        Dim strType_Sect As String

        strType_Sect = ""
        ' The text field is read before the branch, so every nTP_Zhi value consumes it.
        Input(nFileNum, strType_Sect)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        ' 7 prints two parts: the beam-load block from Write_MB_ProduceA with book function 3,
        ' then book function 1 for the top support beam.
        If nTP_Zhi = 7 Then
            Call SetBlackBold(False)
            RT.InsertString("（一）梁底木方计算")
            Call RT.InsertLineString("")
            Call SetDefault(False)
            Call Write_MB_ProduceA(nFileNum, strWork)             '梁模板作用及验算简述

            Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

            Call SetBlackBold(False)
            RT.InsertString("（二）梁底顶托梁计算")
            RT.InsertLineString("")
            Call SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)                '梁顶托梁计算
        ElseIf nTP_Zhi <= 3 Or nTP_Zhi = 8 Then
            Call SetBlackBold(False)
            RT.InsertString("  梁底木方计算")
            Call RT.InsertLineString("")
            Call SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
        ElseIf nTP_Zhi = 9 Then '上层木方
            Call SetBlackBold(False)
            RT.InsertString("（一）上层木方计算")
            Call RT.InsertLineString("")
            Call SetDefault(False)
            Call Write_MB_ProduceA(nFileNum, strWork)             '梁模板作用及验算简述

            Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

            '下层木方
            Call SetBlackBold(False)
            RT.InsertString("（二）下层木方计算")
            Call RT.InsertLineString("")
            Call SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(4, nFileNum, strWork, strPath, 1, False)
        ElseIf nTP_Zhi = 6 Then
            Call SetBlackBold(False)
            RT.InsertString(" 梁底顶托梁计算")
            Call RT.InsertLineString("")
            Call SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(13, nFileNum, strWork, strPath, 1, False)
        End If

        RT = Nothing
    End Sub

    ''' <summary>
    ''' Prints the single-pole stability check without wind and, when blnWind is 1, with wind. l0 =
    ''' k·u·(h+2a) appears only as text. φ, λ, σ, k0 and the pass flags all come from the file.
    ''' </summary>
    Private Sub WritePoleStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)

        Dim strType_Sect As String

        ' The Single locals are reused slot by slot. Which physical quantity a slot holds changes
        ' from one record group to the next.
        Dim fGk As Single, fTP_h As Single, f0 As Single
        Dim nS_JG As Integer, nTs_Stable As Integer
        Dim f1 As Single
        Dim fA As Single, fU As Single, fLn As Single, fBD As Single, fNw As Single, fArea As Single
        Dim fK As Single
        Dim fK1 As Single, fplp As Single, ff As Single, fsM As Single, fWf As Single

        strType_Sect = ""
        ' Leading text field, consumed so the numeric fields line up.
        Input(nFileNum, strType_Sect)
        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1
        ' The section starts with a blank line, the no-wind formula text and then the formula
        ' picture WK-N-1.
        RT.InsertLineString("")

        RT.InsertString("不考虑风荷载时，立杆的稳定性计算公式")
        RT.InsertLineString("")
        RT.InsertLineString("")
        RT.InsertLineString("")
        Call WriteSpace(16)
        ' WriteSpace(16) indents the formula picture, and SetDefault after it restores the text
        ' style.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-1.bmp", 100, 100)
        Call SetDefault()

        RT.InsertLineString("")

        ' First copy of the axial force N, printed in the symbol list only.
        Input(nFileNum, fGk)

        ' The stress line further down uses the axial force read again after k0, not this value;
        ' the file holds N twice.
        RT.InsertString("其中 N —— 立杆的轴心压力设计值，N = " & Format(fGk, "###0.00") & "kN")
        RT.InsertLineString("")
        RT.InsertString("     ")
        ' InsertLaDing inserts a symbol image. Index 5 is inserted wherever the stability
        ' coefficient appears, here in the list and again before its value below.
        Call PowerBmp.InsertLaDing(strPath, 5)
        RT.InsertString(" —— 轴心受压立杆的稳定系数,由长细比 l")
        Call WriteDownNote("0")
        RT.InsertString("/i 查表得到；")
        RT.InsertLineString("")

        ' The radius of gyration is in cm and is reused for λ below.
        Input(nFileNum, fplp)
        RT.InsertString("      i —— 计算立杆的截面回转半径 (cm)；i = " & Format(fplp, "###0.00"))
        RT.InsertLineString("")

        ' The area is in cm². It is reused by the no-wind stress and then overwritten by the wind
        ' record.
        Input(nFileNum, fArea)
        RT.InsertString("      A")
        RT.InsertString(" —— 立杆净截面面积 (cm")
        Call WriteUpNote("2")
        RT.InsertString(")； A")
        RT.InsertString(" = " & Format(fArea, "###0.00"))
        RT.InsertLineString("")

        ' W is printed here only. The wind stress uses its own W value from the wind record.
        Input(nFileNum, fWf)
        RT.InsertString("      W —— 立杆净截面抵抗矩(cm")
        Call WriteUpNote("3")
        RT.InsertString(")；W = " & Format(fWf, "###0.00"))
        RT.InsertLineString("")

        ' Index 6 is the symbol image for the computed stress in the symbol list.
        RT.InsertString("     ")
        Call PowerBmp.InsertLaDing(strPath, 6)
        RT.InsertString(" —— 钢管立杆抗压强度计算值 (N/mm")
        Call WriteUpNote("2")
        RT.InsertString(")；")
        RT.InsertLineString("")

        ' [f] is printed here. ff is overwritten by the computed σ a few reads later, so the
        ' verdict text cannot quote [f] from this slot.
        Input(nFileNum, ff)
        RT.InsertString("    [f] —— 钢管立杆抗压强度设计值，")
        RT.InsertString("[f] = " & Format(ff, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertString("；")
        RT.InsertLineString("")

        ' l0 = k·u·(h+2a) is printed as plain text. This method computes nothing from k, u or a.
        RT.InsertString("      l")
        Call WriteDownNote("0")
        RT.InsertString(" —— 计算长度 (m)；")

        RT.InsertLineString("")
        RT.InsertString("参照《碗扣式规范》，由公式计算 ")
        RT.InsertLineString("")
        Call WriteSpace(16)
        RT.InsertString("立杆计算长度：l")
        Call WriteDownNote("0")
        RT.InsertString(" = ku(h+2a)")
        RT.InsertLineString("")

        ' k and u are printed only; l0 itself is read further down.
        Input(nFileNum, fK1)
        Input(nFileNum, fLn)
        RT.InsertString("     k—— 立杆计算长度附加系数，依据规范根据架体高度取值为" & Format(fK1, "###0.000") & "；")
        RT.InsertLineString("")

        RT.InsertString("     u —— 立杆计算长度系数，依据规范根据架体步距可取值为" & Format(fLn, "###0.000") & "；")
        RT.InsertLineString("")

        ' a is in metres, and the interpolation line below prints it again.
        Input(nFileNum, fTP_h)
        RT.InsertString("     a —— 立杆上端伸出顶层横杆中心线至模板支撑点的长度；a = " & Format(fTP_h, "###0.00") & "m；")
        RT.InsertLineString("")
        ' k0 is the interpolation printed on the next line: (1.0−1.2)/(0.65−0.2)×(a−0.2)+1.2. So a
        ' = 0.20 gives 1.20, a = 0.65 gives 1.00 and a = 0.50 gives 1.07. It divides both stress
        ' results, so nothing in between may overwrite fsM.
        Input(nFileNum, fsM)
        RT.InsertLineString("根据规范规定：立杆计算长度计算时，a可按0.65m取值，再根据实际a值采用承载力线性插值得到。")
        RT.InsertLineString("承载力线性插值系数 k0 = (1.0-1.2)/(0.65-0.2) × (" & Format(fTP_h, "###0.00") & "-0.2) + 1.2 =" & Format(fsM, "###0.00"))

        ' Second record group: axial force N, l0 in metres, λ, φ and σ, in this order. This N, not
        ' the one above, goes into the stress line.
        Input(nFileNum, fGk)
        Input(nFileNum, fA)
        Input(nFileNum, fU)
        Input(nFileNum, fK)
        Input(nFileNum, ff)

        ' In these WriteS_U_D strings &…& marks a subscript and #…# a superscript, as 'l&0&' and
        ' 'N/mm#2#' show. The first Boolean argument is True where a line is to be closed, as in
        ' WriteFrameStability.
        Call WriteS_U_D("l&0&=" & Format(fA, "###0.000") & "m；", False, False)
        Call PowerBmp.InsertLaDing(strPath, 7)
        ' λ = l0/i, with l0 in metres scaled by 1000 and i in cm scaled by 10, both to mm. For
        ' example, 1.800 m and i = 1.59 cm print 1800/15.9 = 113.208.
        Call WriteS_U_D("=" & Format(fA * 1000, "###0") & "/" & Format(fplp * 10, "###0.0") & "=" & Format(fU, "###0.000") & ",    ", False, False)
        ' φ symbol, then its value fK with three decimals.
        Call PowerBmp.InsertLaDing(strPath, 5)
        RT.InsertString("=" & Format(fK, "###0.000"))
        RT.InsertLineString("")
        RT.InsertLineString("根据承载力线性插值得到:")

        ' σ = γ0·N/(φ·A)/k0, with N converted kN→N (×1000) and A cm²→mm² (×100). With γ0 1.00, N
        ' 20 kN, φ 0.500, A 4.24 cm² and k0 1.07: 20000/212/1.07 = 88.17 N/mm². The area is
        ' concatenated without Format, so it prints in default text form.
        Call WriteS_U_D("     σ=(" & Format(gfImp_XiShu, "###0.00") & "×" & Format(fGk * 1000, "###0") & ")/(" & Format(fK, "###0.000") & "×" & (fArea * 100) & ")/" & Format(fsM, "###0.00") & "=" & Format(ff, "###0.000") & "N/mm#2#,", False, False)

        ' The no-wind pass flag follows directly after σ.
        Input(nFileNum, nTs_Stable)

        ' 1 is pass; any other flag prints the failure and clears gblnOpt. The same rule holds for
        ' every verdict read from the file in this class.
        If nTs_Stable = 1 Then
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
        Else
            WriteW("不考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议调整立杆间距或步距！", False, True, True)
            gblnOpt = False
        End If
        ' SetDefault(False) resets the style that the verdict line changed before the wind part or
        ' the next section.
        Call SetDefault(False)
        RT.InsertLineString("")
        ' blnWind was read from project data in Write_Jing_Book. Here it chooses only between
        ' printing and silently reading the same 31 fields.
        If blnWind = 1 Then
            RT.InsertLineString("")
            RT.InsertString("考虑风荷载时,立杆的稳定性计算公式为：")
            RT.InsertLineString("")
            Call WriteSpace(16)
            ' Formula picture for the stability check with wind, indented like the no-wind one.
            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-N-2.bmp", 100, 100)
            Call SetDefault()

            RT.InsertString("风荷载设计值产生的立杆段弯矩 M")
            Call WriteDownNote("W")
            RT.InsertString("计算公式")
            RT.InsertLineString("")
            ' M_W = γQ×0.6·W_k·l_a·h²/10 is printed in symbols. The factor shown is gfLiveL_XiShu,
            ' equal to the live factor field after WriteBasicValue.
            RT.InsertString("                 M")
            Call WriteDownNote("W")
            RT.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6W")
            Call WriteDownNote("k")
            RT.InsertString("l")
            Call WriteDownNote("a")
            RT.InsertString("h")
            Call WriteUpNote("2")
            RT.InsertString("/10")
            RT.InsertLineString("")

            RT.InsertString("其中  W")
            Call WriteDownNote("k")
            RT.InsertString(" ——  风荷载标准值(kN/m")
            Call WriteUpNote("2")
            RT.InsertString(")；")
            RT.InsertLineString("")

            ' W_k comes first as the result, then its three factors μz, μs and w0. For example
            ' 1.000 × 0.800 × 0.300 = 0.240 kN/m².
            Input(nFileNum, fGk)
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)

            Call WriteSpace(16)
            ' WriteZW_U_D uses the same &…& subscript markup, so u&z& prints as u with subscript
            ' z. False keeps the line open for the two InsertString calls that follow.
            Call WriteZW_U_D("W&k&=u&z&×u&s&×w&0& = " & Format(fA, "###0.000") & "×", False, False)
            RT.InsertString(Format(fU, "###0.000") & "×")
            RT.InsertString(Format(fK, "###0.000"))
            RT.InsertString("=" & Format(fGk, "###0.000") & "kN/m")
            Call WriteUpNote("2")
            RT.InsertLineString("")

            ' Step h, longitudinal spacing l_a and transverse spacing l_b, printed only as
            ' definitions in the symbol list.
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)
            RT.InsertString("      h —— 立杆的步距，" & Format(fA, "###0.00") & "m；")
            RT.InsertLineString("")
            RT.InsertString("      l")
            Call WriteDownNote("a")
            RT.InsertString(" —— 立杆纵向间距(架体宽度较短方向)，" & Format(fU, "###0.00") & "m；")
            RT.InsertLineString("")
            RT.InsertString("      l")
            Call WriteDownNote("b")
            RT.InsertString(" —— 立杆横向间距，" & Format(fK, "###0.00") & "m；")
            RT.InsertLineString("")
            RT.InsertString("      N")
            Call WriteDownNote("w")
            RT.InsertString(" —— 考虑风荷载时，立杆的轴心压力最大值；")
            RT.InsertLineString("")

            ' M_w record: result first, then W_k, l_a and h. The moment line substitutes these
            ' values.
            Input(nFileNum, f1)
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)

            RT.InsertString("风荷载产生的弯矩 M")
            Call WriteDownNote("w")
            ' M_w = γQ·0.6·W_k·l_a·h²/10, with the step fK printed twice to show h². With 1.50,
            ' 0.300, 0.900 and 1.500: 1.5×0.6×0.3×0.9×2.25/10 = 0.055 kN·m.
            RT.InsertString("=" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(fA, "###0.000") & "×")
            RT.InsertString(Format(fU, "###0.000") & "×")
            RT.InsertString(Format(fK, "###0.000") & "×")
            RT.InsertString(Format(fK, "###0.000") & "/10=")
            RT.InsertString(Format(f1, "###0.000") & "kN.m；")

            RT.InsertLineString("")
            RT.InsertString("风荷载设计值产生的立杆段轴力 N")
            Call WriteDownNote("wk")
            RT.InsertString("计算公式")
            RT.InsertLineString("")
            RT.InsertString("                 N")
            Call WriteDownNote("wk")
            ' The N_wk formula is printed as text. n, M_Tk and B are substituted two groups
            ' further down.
            RT.InsertString("=(6n/(n+1)(n+2))*M")
            Call WriteDownNote("Tk")
            RT.InsertString("/B")
            RT.InsertLineString("")

            RT.InsertString("其中  M")
            Call WriteDownNote("Tk")
            RT.InsertString(" —— 模板支撑架计算单元在风荷载作用下的倾覆力矩标准值(kN.m)，由公式计算：")
            ' The M_Tk formula line uses both markups: #2# prints H squared and &…& prints the
            ' subscripts.
            Call WriteZWL_U_D("M&Tk& = 0.5H#2#l&a&w&fk& + Hl&a&H&m&w&mk&", True, False)

            RT.InsertString("      B —— 模板支撑架横向宽度(m)；")
            RT.InsertLineString("")
            RT.InsertString("      n —— 模板支撑架计算单元立杆横向跨数；")
            RT.InsertLineString("")
            RT.InsertString("      Hm —— 模板支撑架顶部竖向栏杆围挡(模板)的高度(m)。")
            RT.InsertLineString("")

            ' M_Tk record: result first, then four printed operands. fBD is the last operand,
            ' added inside the bracket after 0.5×fU.
            Input(nFileNum, fGk)
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)
            Input(nFileNum, fBD)
            Call WriteSpace(16)
            ' fU is printed twice, once as a factor and once inside the bracket. The result fGk is
            ' read, not computed.
            Call WriteZWL_U_D("M&Tk& = " & Format(fA, "###0.000") & "×" & Format(fU, "###0.0") & "×" & Format(fK, "###0.00") & "×(0.5×" & Format(fU, "###0.0") & "+" & Format(fBD, "###0.00") & ")=" & Format(fGk, "###0.000") & "kN.m", True, False)

            ' N_wk record: result, B, span count n as an Integer, then M_Tk. The Integer slot must
            ' match the file, or the next reads shift.
            Input(nFileNum, fGk)
            Input(nFileNum, fA)
            Input(nFileNum, nS_JG)
            Input(nFileNum, fU)
            Call WriteSpace(16)
            ' N_wk = 6n/((n+1)(n+2))·M_Tk/B. For n = 4 spans this is 24/30 = 0.8, so 0.8×M_Tk/B.
            ' nS_JG is read as an integer and printed without decimals.
            Call WriteZWL_U_D("N&wk& = 6×" & Format(nS_JG, "###0") & "/(" & Format(nS_JG, "###0") & "+1)/(" & Format(nS_JG, "###0") & "+2)×(" & Format(fU, "###0.000") & "/" & Format(fA, "###0.00") & ")=" & Format(fGk, "###0.000") & "kN", True, False)
            Call WriteSpace(16)

            ' N_w record: N_G, N_Q, N_wk and the result, printed as γG·N_G + γQ·N_Q + γQ·0.6·N_wk
            ' = N_w.
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)
            Input(nFileNum, fNw)

            ' The dead and live factors are the class fields, and the wind term uses the global
            ' gfLiveL_XiShu. WriteBasicValue sets that global equal to the live field.
            Call WriteZWL_U_D("立杆N&w& = " & Format(fDeadL_XiShu, "###0.000") & "×" & Format(fA, "###0.000") & "+" & Format(fLiveL_XiShu, "###0.000") & "×" & Format(fU, "###0.000") & "+" & Format(gfLiveL_XiShu, "###0.00") & "×0.6×" & Format(fK, "###0.000") & "=" & Format(fNw, "###0.000") & "kN", True, False)

            ' Wind stress record: N, φ, A in cm², M_w, W in cm³ and σ. fArea is overwritten here,
            ' so the wind line prints this record's area, not the one from the symbol list.
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fArea)
            Input(nFileNum, f0)
            Input(nFileNum, fK)
            Input(nFileNum, fGk)

            RT.InsertLineString("根据承载力线性插值得到:")
            ' σ = γ0·(N/(φ·A) + M/W)/k0, with N kN→N (×1000), A cm²→mm² (×100), M kN·m→N·mm (×10⁶)
            ' and W cm³→mm³ (×1000). fsM is the k0 read before the no-wind stress.
            Call WriteS_U_D("     σ=" & Format(gfImp_XiShu, "###0.00") & "×(" & Format(fA * 1000, "###0") & "/(" & Format(fU, "###0.000") & "×" & (fArea * 100) & ")+" & Format(f0 * 1000 * 1000, "###0") & "/" & Format(fK * 1000, "###0") & ")/" & Format(fsM, "###0.00") & "=" & Format(fGk, "###0.000") & "N/mm#2#,", False, False)
            ' The wind pass flag closes the record. Failing clears gblnOpt in the same way as the
            ' no-wind check.
            Input(nFileNum, nTs_Stable)

            If nTs_Stable = 1 Then
                WriteW("考虑风荷载时,立杆的稳定性计算 σ< [f],满足要求!", True, True, False)
            Else
                WriteW("考虑风荷载时,立杆的稳定性计算 σ> [f],不满足要求，建议减少步距或调整立杆间距!", False, True, True)
                gblnOpt = False
            End If
            Call SetDefault(False)
            RT.InsertLineString("")

            ' Restores the default style after the wind part so the next section starts clean.
            Call SetDefault()
        Else
            ' With wind off nothing is printed, but the same record is still read. That is 4
            ' values, three groups of 4, the 4-value axial-force group with the integer nS_JG in
            ' third place, 4 for N_w, 6 for the wind stress and the flag: 31 reads in all, the
            ' same as the wind branch above. Keep both lists the same length and types when the
            ' record changes.
            Input(nFileNum, fGk)
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)

            ' These twelve Single reads stand for the wind branch's h/l_a/l_b group (3), M_w group
            ' (4) and M_Tk group (5). Only the total count and the types have to match, not the
            ' grouping.
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)
            Input(nFileNum, f0)
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)
            Input(nFileNum, fGk)
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)
            Input(nFileNum, f1)

            ' Same shape as the N_wk group. The third field goes into the Integer nS_JG here too,
            ' so the file's types line up in both branches.
            Input(nFileNum, fGk)
            Input(nFileNum, fA)
            Input(nFileNum, nS_JG)
            Input(nFileNum, fU)

            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fK)
            Input(nFileNum, fNw)

            ' Six values for the wind stress record, then the flag. The flag is read and ignored,
            ' so gblnOpt is not changed when wind is off.
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            Input(nFileNum, fArea)
            Input(nFileNum, f0)
            Input(nFileNum, fK)
            Input(nFileNum, fGk)
            Input(nFileNum, nTs_Stable)

        End If

        ' Releases the local reference only; PowerBmp and the shared control stay usable for the
        ' next section.
        RT = Nothing

    End Sub

    ''' <summary>
    ''' Prints the secondary-joist check: loads through WriteLianLoad, then moment, shear, support
    ''' force, section, and the bending, shear and deflection verdicts. fTP_WK picks the beam model
    ''' for every coefficient: 1 for three spans, 2 for a simple span, anything else for two spans.
    ''' </summary>
    Private Sub WriteSlabWood(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim strMess As String, nTp_LrJg As Integer

        ' fTP_WK is declared Integer despite its prefix. A model value read from the file has to
        ' be a whole number such as 1 or 2.
        Dim fL As Single, ff1 As Single
        Dim fe As Single, fTP_WK As Integer

        Dim fA As Single
        Dim ff0 As Single
        Dim nTs_Stable As Integer

        strMess = ""

        ' Leading text field of the joist record, consumed so the numbers line up.
        Input(nFileNum, strMess)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1
        ' States that the joist is treated as uniformly loaded, before the load lines.
        RT.InsertString("龙骨按照均布荷载计算。")
        RT.InsertLineString("")

        Call SetBlackBold()
        Call WriteT3("1.荷载的计算")
        RT.InsertLineString("")
        Call SetDefault()

        ' WriteLianLoad reads sixteen values from this record and prints the q11, q12, q2, q1 and
        ' q2 lines. Its position here, right after the text field, is part of the joist record's
        ' shape.
        Call WriteLianLoad(nFileNum, strPath)

        ' Two load values and a multiplier, from which the concentrated force printed on the next
        ' lines is formed.
        Input(nFileNum, ff1)
        Input(nFileNum, fL)
        Input(nFileNum, fe)
        RT.InsertString("计算单元内的龙骨集中力为(" & Format(ff1, "###0.000") & "+")
        RT.InsertString(Format(fL, "###0.000") & ")×")
        RT.InsertString(Format(fe, "###0.000"))
        ' The only value computed here rather than read: (a+b)×c, e.g. (1.500+0.500)×0.900 = 1.800
        ' kN.
        RT.InsertString("=" & Format((ff1 + fL) * fe, "###0.000") & "kN")
        RT.InsertLineString("")

        Call SetBlackBold()
        Call WriteT3("2.龙骨的计算")
        RT.InsertLineString("")
        Call SetDefault()

        ' Beam model switch. It is read once and then tested in every coefficient line below, so
        ' the moment, shear, support and deflection coefficients always describe the same model.
        Input(nFileNum, fTP_WK)
        RT.InsertLineString("")
        If fTP_WK = 1 Then
            RT.InsertString("按照三跨连续梁计算，")
        ElseIf fTP_WK = 2 Then
            RT.InsertString("按照简支梁计算，")
        Else
            RT.InsertString("按照两跨连续梁计算，")
        End If
        RT.InsertString("计算公式如下:")
        RT.InsertLineString("")
        ' q = P/l with P, l and q read in that order. For example 1.800/0.900 = 2.000 kN/m. The
        ' quotient is the file's value.
        Input(nFileNum, ff1)
        Input(nFileNum, fL)
        Input(nFileNum, fe)
        RT.InsertString("均布荷载 q = P/l = ")
        RT.InsertString(Format(ff1, "###0.000") & "/")
        RT.InsertString(Format(fL, "###0.000") & "=")
        RT.InsertString(Format(fe, "###0.000") & "kN/m")
        RT.InsertLineString("")
        ' Moment group: span, q and M. The span is printed twice below to stand for l².
        Input(nFileNum, ff1)
        Input(nFileNum, fL)
        Input(nFileNum, fe)
        ' The moment coefficient is 0.1 for three spans and 0.125 for both the simple and the
        ' two-span case.
        If fTP_WK = 1 Then
            RT.InsertString("最大弯矩 M = 0.1ql")
        ElseIf fTP_WK = 2 Then
            RT.InsertString("最大弯矩 M = 0.125ql")
        Else
            RT.InsertString("最大弯矩 M = 0.125ql")
        End If
        Call WriteUpNote("2")
        If fTP_WK = 1 Then
            RT.InsertString("=0.1×" & Format(fL, "###0.00"))
        ElseIf fTP_WK = 2 Then
            RT.InsertString("=0.125×" & Format(fL, "###0.00"))
        Else
            RT.InsertString("=0.125×" & Format(fL, "###0.00"))
        End If
        ' The span is printed twice to stand for l²; fL, read second, is q.
        RT.InsertString("×" & Format(ff1, "###0.00"))
        RT.InsertString("×" & Format(ff1, "###0.00"))
        RT.InsertString("=" & Format(fe, "###0.000") & "kN.m")
        RT.InsertLineString("")
        ' Shear group: q, span and Q in file order, printed as coefficient × q × l.
        Input(nFileNum, ff1)
        Input(nFileNum, fL)
        Input(nFileNum, fe)
        ' Shear is 0.6, 0.5 or 0.625 times ql, and support force below is 1.1, 1.0 or 1.25 times
        ' ql, for the three models. The results are the file's, so these printed coefficients must
        ' match how they were computed.
        If fTP_WK = 1 Then
            RT.InsertString("最大剪力 Q=0.6ql = 0.6×")
        ElseIf fTP_WK = 2 Then
            RT.InsertString("最大剪力 Q=0.5ql = 0.5×")
        Else
            RT.InsertString("最大剪力 Q=0.625ql = 0.625×")
        End If
        RT.InsertString(Format(ff1, "###0.000") & "×")
        RT.InsertString(Format(fL, "###0.000") & "=")
        RT.InsertString(Format(fe, "###0.000") & "kN")
        RT.InsertLineString("")
        ' Support group, same order as the shear group. Its result feeds nothing else in this
        ' method.
        Input(nFileNum, ff1)
        Input(nFileNum, fL)
        Input(nFileNum, fe)
        If fTP_WK = 1 Then
            RT.InsertString("最大支座力 N=1.1ql = 1.1×")
        ElseIf fTP_WK = 2 Then
            RT.InsertString("最大支座力 N=1.0ql = 1.0×")
        Else
            RT.InsertString("最大支座力 N=1.25ql = 1.25×")
        End If
        RT.InsertString(Format(ff1, "###0.000") & "×")
        RT.InsertString(Format(fL, "###0.000") & "=")
        RT.InsertString(Format(fe, "###0.000") & "kN")
        RT.InsertLineString("")
        RT.InsertString("龙骨的截面力学参数为")
        RT.InsertLineString("")

        Input(nFileNum, nTp_LrJg)
        If nTp_LrJg = 0 Then
            Input(nFileNum, ff0)
            Call WriteZW_U_D("截面抵抗矩 W = " & Format(ff0, "###0.00") & "cm", False, False)
            Call WriteUpNote("3")
            RT.InsertString("；")
            RT.InsertLineString("")

            Input(nFileNum, ff0)
            Call WriteZW_U_D("截面惯性矩 I = " & Format(ff0, "###0.00") & "cm", False, False)
            Call WriteUpNote("4")
            RT.InsertString("；")
            RT.InsertLineString("")
        Else
            RT.InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:")
            RT.InsertLineString("")

            ' ff1 and fL are read only to skip the two unprinted values before W.
            Input(nFileNum, ff1)
            Input(nFileNum, fL)
            Input(nFileNum, ff0)
            Call WriteZW_U_D("截面抵抗矩 W = " & Format(ff0, "###0.00") & "cm", False, False)
            Call WriteUpNote("3")
            RT.InsertString("；")
            RT.InsertLineString("")

            Input(nFileNum, ff0)
            Call WriteZW_U_D("截面惯性矩 I = " & Format(ff0, "###0.00") & "cm", False, False)
            Call WriteUpNote("4")
            RT.InsertString("；")
            RT.InsertLineString("")
        End If
        RT.InsertLineString("")
        Call WriteT3("(1)龙骨抗弯强度计算")
        RT.InsertLineString("")
        ' Bending group: M in kN·m, W in mm³, computed stress, then the allowable stress. The
        ' allowable is quoted only in the verdict text.
        Input(nFileNum, ff1)
        Input(nFileNum, fL)
        Input(nFileNum, ff0)

        Input(nFileNum, fe)
        ' f = γ0·M·10⁶/W, with M in kN·m turned into N·mm and W in mm³. With γ0 1.0, M 0.500 and W
        ' 83333.3 it gives 6.00 N/mm². The allowable fe, read before this line, appears only in
        ' the verdict.
        Call WriteZW_U_D("抗弯计算强度 f =γ&0&M/W =" & Format(gfImp_XiShu, "###0.0"), False, False)
        RT.InsertString("×" & Format(ff1, "###0.000") & "×10")
        Call WriteUpNote("6")
        RT.InsertString("/" & Format(fL, "###0.0"))
        RT.InsertString("=" & Format(ff0, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertLineString("")

        ' Bending flag. A failing value prints the advice text and clears gblnOpt, and the report
        ' continues.
        Input(nFileNum, nTs_Stable)

        If nTs_Stable = 1 Then
            WriteW("龙骨的抗弯计算强度小于" & Format(fe, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗弯计算强度大于" & Format(fe, "###0.0") & "N/mm#2#,不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
            gblnOpt = False
        End If
        RT.InsertLineString("")
        Call SetDefault()
        Call WriteT3("(2)龙骨抗剪计算")
        RT.InsertLineString("")
        RT.InsertString("最大剪力的计算公式如下:")
        RT.InsertLineString("")
        ' The shear section prints Q in symbols, choosing the coefficient from fTP_WK again so
        ' that it matches the moment lines.
        Call WriteSpace(32)

        If fTP_WK = 1 Then
            RT.InsertString("Q = 0.6ql")
        ElseIf fTP_WK = 2 Then
            RT.InsertString("Q = 0.5ql")
        Else
            RT.InsertString("Q = 0.625ql")
        End If
        RT.InsertLineString("")
        RT.InsertString("截面抗剪强度必须满足:")
        RT.InsertLineString("")
        Call WriteSpace(32)

        RT.InsertString("T = 3Q/2bh < [T]")
        RT.InsertLineString("")
        ' Shear group: Q in N, b and h in mm, and T. The printed formula substitutes them in that
        ' order.
        Input(nFileNum, ff1)
        Input(nFileNum, fL)
        Input(nFileNum, fe)
        Input(nFileNum, fA)
        ' T = 3Q/(2bh); for example, 3×1200/(2×50×100) = 0.360 N/mm² with Q in N and b, h in mm.
        RT.InsertString("截面抗剪强度计算值 T=3×")
        RT.InsertString(Format(ff1, "###0.00") & "/(2×")
        RT.InsertString(Format(fL, "###0.00") & "×")
        RT.InsertString(Format(fe, "###0.00") & ")=")
        RT.InsertString(Format(fA, "###0.000") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertLineString("")
        ' [T] is read after T, printed on its own line, and followed by the pass flag.
        Input(nFileNum, ff1)
        RT.InsertString("截面抗剪强度设计值 [T]=")
        RT.InsertString(Format(ff1, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertLineString("")

        Input(nFileNum, nTs_Stable)

        If nTs_Stable = 1 Then
            WriteW("龙骨的抗剪强度计算满足要求!", True, True, False)
        Else
            WriteW("龙骨的抗剪强度计算不满足要求!", False, True, True)
            gblnOpt = False
        End If
        RT.InsertLineString("")
        Call SetDefault()
        Call WriteT3("(3)龙骨挠度计算")
        RT.InsertLineString("")
        Input(nFileNum, ff1)
        Input(nFileNum, fL)
        Input(nFileNum, fe)
        Input(nFileNum, fA)
        Input(nFileNum, ff0)

        RT.InsertString("挠度计算按照规范要求采用静荷载标准值，")
        RT.InsertLineString("")
        RT.InsertLineString("均布荷载通过变形受力计算的最大支座力除以龙骨计算跨度(即龙骨下小横杆间距)")
        RT.InsertString("得到q=")
        RT.InsertString(Format(ff1, "###0.000") & "kN/m")
        RT.InsertLineString("")
        If fTP_WK = 1 Then
            WriteZW_U_D("最大变形v=0.677ql#4#/100EI=0.677×", False, False)
        ElseIf fTP_WK = 2 Then
            ' 5ql⁴/384EI is written as 5/3.84 × … /(100×E×I) so all three models share the same
            ' tail. 5/3.84 = 1.302, and 1.302/100 = 5/384.
            WriteZW_U_D("最大变形v=5ql#4#/384EI=5/3.84×", False, False)
        Else
            WriteZW_U_D("最大变形v=0.521ql#4#/100EI=0.521×", False, False)
        End If
        RT.InsertString(Format(ff1, "###0.000") & "×")
        RT.InsertString(Format(fL, "###0.0"))
        Call WriteUpNote("4")
        RT.InsertString("/(100×" & Format(fe, "###0.00"))
        RT.InsertString("×" & Format(fA, "###0.0") & ")")
        RT.InsertString("=" & Format(ff0, "###0.000") & "mm")
        RT.InsertLineString("")
        ' The span for the limit text, then the flag. The limit is printed as span/400 with a note
        ' that 250 applies to timber, and no value is computed here.
        Input(nFileNum, ff1)
        Input(nFileNum, nTs_Stable)

        If nTs_Stable = 1 Then
            WriteW("龙骨的最大挠度小于" & Format(ff1, "###0.0") & "/400(木方时取250),满足要求!", True, True, False)
        Else
            WriteW("龙骨的最大挠度大于" & Format(ff1, "###0.0") & "/400(木方时取250),不满足要求!建议增加龙骨根数或减小立杆纵距！", False, True, True)
            gblnOpt = False
        End If
        RT.InsertLineString("")
        Call SetDefault()

        RT = Nothing
    End Sub

    ''' <summary>
    ''' Prints the longitudinal tube as a three-span beam with every load and factored value written
    ''' out in full, unlike WriteSlabGang0, which delegates loads and M, Q, N to helpers. Reads a
    ''' text field, the plate section, four load groups, factored q1 and q2, M, N, stress and flag,
    ''' then the deflection loads, deflection, span and flag, in that order.
    ''' </summary>
    Private Sub WriteSlabGang1(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strMess As String
        Dim ff1 As Single, ff2 As Single, fe As Single
        Dim fA As Single
        Dim fS_JY As Single, fTk As Single
        Dim nTs_Stable As Integer

        strMess = ""

        ' Leading text field, consumed so WritePlateSect's reads line up.
        Input(nFileNum, strMess)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1
        RT.InsertLineString("")
        RT.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
        RT.InsertLineString("")

        '计算 截面特性
        Call ComMB_Fun.WritePlateSect(nFileNum)

        ' WritePlateSect has read and printed the section. The fixed diagram CAL_1_4 follows
        ' before the load groups.
        Call WriteSpace(16)

        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_4.BMP", 100, 100)

        Call SetDefault()
        Call WriteSpace(28)
        RT.InsertString("纵向钢管计算简图")
        RT.InsertLineString("")
        Call WriteT3("1.荷载的计算：")
        RT.InsertLineString("")
        Call SetDefault()

        ' q1 = a + b×c: four reads with the result last. For example 0.150 + 0.350×0.900 = 0.465
        ' kN/m.
        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        Input(nFileNum, fe)
        Input(nFileNum, fA)
        RT.InsertString("(1)脚手板与栏杆自重线荷载(kN/m)：")
        RT.InsertLineString("")
        Call WriteSpace(12)
        RT.InsertString("q")
        Call WriteDownNote("1")
        RT.InsertString(" =" & Format(ff1, "###0.000") & "+")
        RT.InsertString(Format(ff2, "###0.000") & "×")
        RT.InsertString(Format(fe, "###0.000") & "")
        RT.InsertString("=" & Format(fA, "###0.000") & "kN/m")
        RT.InsertLineString("")
        RT.InsertLineString("")

        ' q21 = a×b, three reads. For example 1.000×0.900 = 0.900 kN/m.
        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        Input(nFileNum, fA)
        RT.InsertString("(2)堆放材料的自重线荷载(kN/m)：")
        RT.InsertLineString("")
        Call WriteSpace(12)
        RT.InsertString("q")
        Call WriteDownNote("21")
        RT.InsertString(" = " & Format(ff1, "###0.000") & "×")
        RT.InsertString(Format(ff2, "###0.000"))
        RT.InsertString("=" & Format(fA, "###0.000") & "kN/m")
        RT.InsertLineString("")
        RT.InsertLineString("")

        RT.InsertString("(3)施工荷载标准值(kN/m)：")
        RT.InsertLineString("")
        RT.InsertLineString("")

        ' q22 also takes three reads, and its heading is printed before the reads.
        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        Input(nFileNum, fA)
        Call WriteSpace(12)
        RT.InsertString("q")
        Call WriteDownNote("22")
        RT.InsertString(" = " & Format(ff1, "###0.000") & "×")
        RT.InsertString(Format(ff2, "###0.000"))
        RT.InsertString("=" & Format(fA, "###0.000") & "kN/m")
        RT.InsertLineString("")
        RT.InsertLineString("")

        ' Total live load q2 = q21 + q22. Both parts are read again here, not reused from above.
        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        Input(nFileNum, fA)
        RT.InsertString("经计算得到，活荷载标准值 q")
        Call WriteDownNote("2")
        RT.InsertString(" = " & Format(ff1, "###0.000") & "+")
        RT.InsertString(Format(ff2, "###0.000"))
        RT.InsertString("=" & Format(fA, "###0.000") & "kN/m")
        RT.InsertLineString("")

        Call WriteT3("2.抗弯强度计算")
        RT.InsertLineString("")
        Call SetDefault()
        RT.InsertString("最大弯矩考虑为三跨连续梁均布荷载作用下的弯矩。")

        RT.InsertLineString("")
        RT.InsertString("最大弯矩考虑为静荷载与活荷载的计算值最不利分配的弯矩和，计算公式如下:")

        RT.InsertLineString("")
        RT.InsertLineString("")
        RT.InsertString("最大弯矩计算公式如下:")
        RT.InsertLineString("")
        Call WriteSpace(16)
        ' Two fixed formula pictures, one for the moment and one for the support force, printed
        ' before the factored loads.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_3.BMP", 100, 100)
        Call SetDefault()
        RT.InsertLineString("")
        RT.InsertString("最大支座力计算公式如下:")
        RT.InsertLineString("")
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_5.BMP", 100, 100)
        Call SetDefault()
        ' Factored dead load: standard value and result. The printed factor is the class field
        ' fDeadL_XiShu, which WriteBasicValue must have set.
        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        RT.InsertString("静荷载 q1 = ")
        RT.InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
        RT.InsertString(Format(ff1, "###0.000") & "=")
        RT.InsertString(Format(ff2, "###0.000") & "kN/m")
        RT.InsertLineString("")

        ' Factored live load: two standard parts and the result, each part printed with
        ' fLiveL_XiShu.
        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        Input(nFileNum, fe)
        RT.InsertString("活荷载 q2 = ")
        RT.InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
        RT.InsertString(Format(ff1, "###0.000") & "+")
        RT.InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
        RT.InsertString(Format(ff2, "###0.000") & "=")
        RT.InsertString(Format(fe, "###0.000") & "kN/m")
        RT.InsertLineString("")
        RT.InsertLineString("")

        ' Moment group: q1, q2, span and M. For example (0.10×1.200 + 0.117×1.400)×0.900² = 0.230
        ' kN·m.
        Input(nFileNum, ff1)
        Input(nFileNum, fe)
        Input(nFileNum, ff2)
        Input(nFileNum, fA)
        RT.InsertString("最大弯矩 M")
        Call WriteDownNote("max")
        RT.InsertString("=(0.10×" & Format(ff1, "###0.000") & "+")
        RT.InsertString("0.117×" & Format(fe, "###0.000") & ")×")
        RT.InsertString(Format(ff2, "###0.000"))
        Call WriteUpNote("2")
        RT.InsertString("=" & Format(fA, "###0.000") & "kN.m")
        RT.InsertLineString("")

        ' Only the support result is read. The printed operands reuse ff1, fe and ff2 from the
        ' moment group, e.g. (1.1×1.200 + 1.2×1.40)×0.90 = 2.700 kN.
        Input(nFileNum, fA)
        RT.InsertString("最大支座力 N = (1.1×" & Format(ff1, "###0.000"))
        RT.InsertString("+1.2×" & Format(fe, "###0.00"))
        RT.InsertString(")×" & Format(ff2, "###0.00"))
        RT.InsertString("=" & Format(fA, "###0.000") & "kN")
        RT.InsertLineString("")

        ' Stress group: M, W and f, printed as M×10⁶/W.
        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        Input(nFileNum, fA)
        RT.InsertString("抗弯计算强度 f")
        RT.InsertString("=" & Format(ff1, "###0.000") & "×10")
        Call WriteUpNote("6")
        RT.InsertString("/" & Format(ff2, "###0.0"))
        RT.InsertString("=" & Format(fA, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        RT.InsertLineString("")

        ' The verdict quotes fSteelT_Strength from WriteBasicValue as its limit, not a value read
        ' in this record.
        Input(nFileNum, nTs_Stable)
        If nTs_Stable = 1 Then
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault()
        RT.InsertLineString("")
        Call SetBlackBold()
        Call WriteT3("3.挠度计算")

        RT.InsertLineString("")
        Call SetDefault()
        RT.InsertString("最大挠度考虑为三跨连续梁均布荷载作用下的挠度")
        RT.InsertLineString("")

        RT.InsertLineString("")
        RT.InsertString("计算公式如下:")
        RT.InsertLineString("")
        Call WriteSpace(16)
        ' Deflection formula picture, followed by the two loads used in the deflection.
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_1_2.BMP", 100, 100)

        Call SetDefault()
        ' Deflection loads are standard values, with no partial factors printed.
        Input(nFileNum, ff1)
        RT.InsertString("静荷载 q1 = ")
        RT.InsertString(Format(ff1, "###0.000") & "kN/m")
        RT.InsertLineString("")

        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        Input(nFileNum, fe)
        RT.InsertString("活荷载 q2 = ")
        RT.InsertString(Format(ff1, "###0.000") & "+")
        RT.InsertString(Format(ff2, "###0.000") & "=")
        RT.InsertString(Format(fe, "###0.000") & "kN/m")
        RT.InsertLineString("")

        Input(nFileNum, ff1)
        Input(nFileNum, fS_JY)
        Input(nFileNum, ff2)
        Input(nFileNum, fe)
        Input(nFileNum, fA)
        Input(nFileNum, fTk)
        RT.InsertLineString("")
        RT.InsertString("三跨连续梁均布荷载作用下的最大挠度")
        RT.InsertLineString("")

        RT.InsertString("V=(0.677×")
        RT.InsertString(Format(ff1, "###0.000") & "+0.990×")
        RT.InsertString(Format(fS_JY, "###0.000") & ")×")
        RT.InsertString(Format(ff2, "###0.0"))
        Call WriteUpNote("4")
        RT.InsertString("/(100×" & Format(fe, "###0.00") & "×10")
        Call WriteUpNote("5")
        RT.InsertString("×" & Format(fA, "###0.0") & ")")
        RT.InsertString("=" & Format(fTk, "###0.000") & "mm")
        RT.InsertLineString("")

        ' The span for the span/150-and-10 mm limit text, then the flag.
        Input(nFileNum, ff1)
        Input(nFileNum, nTs_Stable)
        If nTs_Stable = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(ff1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(ff1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数！", False, True, True)
            gblnOpt = False
        End If
        RT.InsertLineString("")
        RT = Nothing
    End Sub

    ''' <summary>
    ''' Prints the longitudinal tube as a three-span continuous beam. The section comes from
    ''' WritePlateSect, loads from WriteLianLoad and M, Q, N from WriteLianMQ, followed by bending
    ''' and deflection. The helpers' reads belong to this record, in this order.
    ''' </summary>
    Private Sub WriteSlabGang0(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strMess As String
        Dim ff1 As Single, ff2 As Single, fe As Single
        Dim fA As Single
        Dim fS_JY As Single, fTk As Single
        Dim nTs_Stable As Integer

        strMess = ""

        ' Leading text field, consumed before the section read.
        Input(nFileNum, strMess)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1
        RT.InsertLineString("")
        RT.InsertString("纵向钢管按照均布荷载下连续梁计算，截面力学参数为")
        RT.InsertLineString("")

        '计算 截面特性
        Call ComMB_Fun.WritePlateSect(nFileNum)
        ' The section properties were read by ComMB_Fun.WritePlateSect just above; the load block
        ' comes next.
        Call WriteT3("1.荷载的计算")
        RT.InsertLineString("")
        Call SetDefault()
        ' WriteLianLoad reads the sixteen load values that belong to this record.
        Call WriteLianLoad(nFileNum, strPath)

        RT = Nothing

        ' FO is fetched again from the same shared control after RT was released, so both name one
        ' output target.
        Dim FO As MyRechTxt2
        FO = frmTestMyControl.MyRechTxt1

        Call WriteT3("2.抗弯强度计算")
        FO.InsertLineString("")
        Call SetDefault()
        ' WriteLianMQ reads nine values for M, Q and N. The stress group below follows them
        ' directly.
        Call WriteLianMQ(nFileNum, strPath)
        ' M in kN·m, W in mm³ and f. For example 0.500×10⁶/4490.0 = 111.36 N/mm².
        Input(nFileNum, ff1)
        Input(nFileNum, ff2)
        Input(nFileNum, fA)
        FO.InsertString("抗弯计算强度 f")
        FO.InsertString("=" & Format(ff1, "###0.000") & "×10")
        Call WriteUpNote("6")
        FO.InsertString("/" & Format(ff2, "###0.0"))
        FO.InsertString("=" & Format(fA, "###0.00") & "N/mm")
        Call WriteUpNote("2")
        FO.InsertLineString("")

        Input(nFileNum, nTs_Stable)
        If nTs_Stable = 1 Then
            ' The verdict quotes the shared fSteelT_Strength read in WriteBasicValue, not a value
            ' from this record.
            WriteW("纵向钢管的抗弯计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的抗弯计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        FO.InsertLineString("")
        Call SetDefault()
        FO.InsertLineString("")
        Call WriteT3("3.挠度计算")
        FO.InsertLineString("")
        Call SetDefault()
        Input(nFileNum, ff1)
        Input(nFileNum, fS_JY)
        Input(nFileNum, ff2)
        Input(nFileNum, fe)
        Input(nFileNum, fA)
        Input(nFileNum, fTk)
        FO.InsertLineString("")
        FO.InsertString("三跨连续梁均布荷载作用下的最大挠度")
        FO.InsertLineString("")

        ' V = (0.677·q1 + 0.990·q2)·l⁴/(100·E·10⁵·I), so the live load takes the larger
        ' coefficient. E is printed in units of 10⁵ N/mm², so 2.06 stands for 206000.
        FO.InsertString("V=(0.677×")
        FO.InsertString(Format(ff1, "###0.000") & "+0.990×")
        FO.InsertString(Format(fS_JY, "###0.000") & ")×")
        FO.InsertString(Format(ff2, "###0.0"))
        Call WriteUpNote("4")
        FO.InsertString("/(100×" & Format(fe, "###0.00") & "×10")
        Call WriteUpNote("5")
        FO.InsertString("×" & Format(fA, "###0.0") & ")")
        FO.InsertString("=" & Format(fTk, "###0.000") & "mm")
        FO.InsertLineString("")
        ' The span for the span/150-and-10 mm limit text, then the flag.
        Input(nFileNum, ff1)
        Input(nFileNum, nTs_Stable)
        If nTs_Stable = 1 Then
            WriteW("纵向钢管的最大挠度小于" & Format(ff1, "###0.0") & "/150与10mm,满足要求!", True, True, False)
        Else
            WriteW("纵向钢管的最大挠度大于" & Format(ff1, "###0.0") & "/150与10mm,不满足要求，建议增加钢管根数!", False, True, True)
            gblnOpt = False
        End If
        Call SetDefault()
        FO.InsertLineString("")
        FO = Nothing
    End Sub

    ''' <summary>
    ''' Prints the face-panel check. nTp_JS 0 uses a three-span continuous model with bending, shear
    ''' and deflection. Any other value uses a simple span with bending and deflection only, so the
    ''' two branches read different field counts.
    ''' </summary>
    Private Sub WriteSlabPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        ' nTp_JS is a Long, and its test is 0 against anything else, so negative values also take
        ' the simple-span branch.
        Dim nTp_JS As Long
        Dim suqib As Single, fxijB As Single, fqzD As Single, f0 As Single, f1 As Single, f2 As Single, ff0 As Single
        Dim fBjD As Single, lrDmCcHd As Long, fM0 As Single, fZX As Single, fYn As Single, fhD0 As Single

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        RT.InsertLineString("")
        ' The model flag is the first field of the panel record and is read before any text is
        ' printed.
        Input(nFileNum, nTp_JS)
        If nTp_JS = 0 Then
            RT.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
        Else
            RT.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
        End If

        RT.InsertLineString("")

        ' Width w, two dead-load factors a and b, a second dead load c, and the result q1, in this
        ' order.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        ' Printed as a×b×w + c×w with w shown twice; for example, 25.100×0.120×1.000 + 0.300×1.000
        ' = 3.312 kN/m.
        RT.InsertString("静荷载标准值 q1 = " & Format(fxijB, "###0.000"))
        RT.InsertString("×" & Format(fqzD, "###0.000"))
        RT.InsertString("×" & Format(f0, "###0.000"))
        RT.InsertString("+" & Format(f1, "###0.000"))
        RT.InsertString("×" & Format(f0, "###0.000"))
        RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")

        RT.InsertLineString("")
        ' Width w, construction load, stacking load and the result q2.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        Input(nFileNum, f2)
        ' (construction + stacking) × width, e.g. (2.000+1.000)×1.000 = 3.000 kN/m.
        RT.InsertString("活荷载标准值 q2 = (" & Format(fxijB, "###0.000"))
        RT.InsertString("+" & Format(fqzD, "###0.000"))
        RT.InsertString(")×" & Format(f0, "###0.000"))
        RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")
        RT.InsertLineString("")
        If nTp_JS = 0 Then
            RT.InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:")
            RT.InsertLineString("")
            ' lrDmCcHd first selects the section record (0: W and I; otherwise two unprinted
            ' values, then W and I). It is then reused for each pass flag.
            Input(nFileNum, lrDmCcHd)
            If lrDmCcHd = 0 Then
                Input(nFileNum, f2)
                Call WriteZW_U_D("截面抵抗矩 W = " & Format(f2, "###0.00") & "cm", False, False)
                Call WriteUpNote("3")
                RT.InsertString("；")
                RT.InsertLineString("")

                Input(nFileNum, f2)
                Call WriteZW_U_D("截面惯性矩 I = " & Format(f2, "###0.00") & "cm", False, False)
                Call WriteUpNote("4")
                RT.InsertString("；")
                RT.InsertLineString("")
            Else
                RT.InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:")
                RT.InsertLineString("")

                Input(nFileNum, f0)
                Input(nFileNum, fxijB)
                Input(nFileNum, f2)
                Call WriteZW_U_D("截面抵抗矩 W = " & Format(f2, "###0.00") & "cm", False, False)
                Call WriteUpNote("3")
                RT.InsertString("；")
                RT.InsertLineString("")

                Input(nFileNum, f2)
                Call WriteZW_U_D("截面惯性矩 I = " & Format(f2, "###0.00") & "cm", False, False)
                Call WriteUpNote("4")
                RT.InsertString("；")
                RT.InsertLineString("")
            End If

            RT.InsertLineString("")

            ' The bending formula and symbol lines are fixed text. The first numeric read in this
            ' block is [f].
            Call WriteT3("(1)抗弯强度计算")
            RT.InsertLineString("")

            Call WriteZWL_U_D("             f = γ&0&M / W < [f]", True, False)
            Call WriteZWL_U_D("其中 f —— 面板的抗弯强度计算值(N/mm#2#)；", True, False)
            Call WriteZWL_U_D("　　 M —— 面板的最大弯矩(N.mm)；", True, False)
            Call WriteZWL_U_D("　　 W —— 面板的净截面抵抗矩；", True, False)
            ' [f] is printed in the symbol list only. The verdict reports f < [f] from the flag
            ' without quoting the number.
            Input(nFileNum, f2)
            Call WriteZWL_U_D("   [f] —— 面板的抗弯强度设计值，取" & Format(f2, "###0.00") & "N/mm#2#；", True, False)

            ' The moment, shear and deflection coefficients of the chosen model come from the file
            ' and are printed as read.
            Input(nFileNum, fM0)
            Input(nFileNum, fZX)
            Input(nFileNum, fYn)
            Call WriteZWL_U_D("            M = " & Format(fM0, "###0.000") & "ql#2#", True, False)
            ' ff0 and f1 are the dead and live partial factors printed inside the moment bracket.
            ' They are reused unchanged in the shear line.
            Input(nFileNum, ff0)
            Input(nFileNum, f1)
            Call WriteZWL_U_D("其中 q —— 荷载设计值(kN/m)；", True, False)
            ' Moment inputs q1, q2 and span l, then the result M.
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)
            Input(nFileNum, f0)
            ' M = c·(γG·q1 + γQ·q2)·l². With 0.100, 1.20×3.000, 1.40×2.500 and l = 0.300:
            ' 0.1×7.1×0.09 = 0.064 kN·m.
            RT.InsertString("经计算得到 M = " & Format(fM0, "###0.000"))
            RT.InsertString("×(" & Format(ff0, "###0.00"))
            RT.InsertString("×" & Format(fxijB, "###0.000"))
            RT.InsertString("+" & Format(f1, "###0.00"))
            RT.InsertString("×" & Format(fqzD, "###0.000"))
            RT.InsertString(")×" & Format(f2, "###0.000"))
            RT.InsertString("×" & Format(f2, "###0.000"))
            RT.InsertString("=" & Format(f0, "###0.000") & "kN.m")
            RT.InsertLineString("")
            ' M in kN·m, W in mm³ and f. For example 1.000×0.064×1000×1000/37500 = 1.707 N/mm².
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)
            ' ×1000×1000 turns kN·m into N·mm; the divisor W is printed without decimals.
            RT.InsertString("经计算得到面板抗弯强度计算值 f = " & Format(gfImp_XiShu, "###0.000") & "×")
            RT.InsertString(Format(fxijB, "###0.000") & "×1000×1000/")
            RT.InsertString(Format(fqzD, "###0") & "=")
            RT.InsertString(Format(f2, "###0.000") & "N/mm")
            Call WriteUpNote("2")
            RT.InsertString("")
            RT.InsertLineString("")
            ' lrDmCcHd, no longer needed as the section flag, now holds the bending flag.
            Input(nFileNum, lrDmCcHd)
            If lrDmCcHd = 1 Then
                WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
            Else
                WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If
            RT.InsertLineString("")
            Call SetDefault()
            Call WriteT3("(2)抗剪计算 ")
            RT.InsertLineString("")
            Call WriteSpace(32)

            RT.InsertString("T = 3Q/2bh < [T]")
            RT.InsertLineString("")
            ' Q inputs q1, q2 and l, then Q. It reuses the shear coefficient fZX read with the
            ' moment group, e.g. 0.600×(1.20×3.000+1.40×2.500)×0.300 = 1.278 kN.
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)
            Input(nFileNum, fhD0)
            RT.InsertString("其中最大剪力 Q=" & Format(fZX, "###0.000"))
            RT.InsertString("×(" & Format(ff0, "###0.00"))
            RT.InsertString("×" & Format(fxijB, "###0.000"))
            RT.InsertString("+" & Format(f1, "###0.00"))
            RT.InsertString("×" & Format(fqzD, "###0.000"))
            RT.InsertString(")×" & Format(f2, "###0.000") & "=")

            RT.InsertString(Format(fhD0, "###0.000") & "kN")
            RT.InsertLineString("")
            ' [T] is read first, then Q, b, h and T. [T] is printed after T, so keep this read
            ' order.
            Input(nFileNum, suqib)
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)
            Input(nFileNum, fhD0)
            ' Q is multiplied by 1000 (kN to N) over 2·b·h in mm: 3×1500/(2×1000×15) = 0.150
            ' N/mm².
            RT.InsertString("　　截面抗剪强度计算值 T=3×")
            RT.InsertString(Format(fxijB * 1000, "###0.0") & "/(2×")
            RT.InsertString(Format(fqzD, "###0.000") & "×")
            RT.InsertString(Format(f2, "###0.000") & ")=")
            RT.InsertString(Format(fhD0, "###0.000") & "N/mm")
            Call WriteUpNote("2")
            RT.InsertLineString("")

            RT.InsertString("　　截面抗剪强度设计值 [T]=")
            RT.InsertString(Format(suqib, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            RT.InsertLineString("")

            Input(nFileNum, lrDmCcHd)
            If lrDmCcHd = 1 Then
                WriteW("面板抗剪强度验算 T < [T]，满足要求!", True, True, False)
            Else
                WriteW("面板抗剪强度验算 T > [T]，不满足要求!", False, True, True)
                gblnOpt = False
            End If
            RT.InsertLineString("")
            Call SetDefault()
            Call WriteT3("(3)挠度计算")
            RT.InsertLineString("")

            ' The formula reuses the deflection coefficient fYn read with the moment group,
            ' printed with three decimals over 100EI.
            RT.InsertString("             v = " & Format(fYn, "###0.000") & "ql")
            Call WriteUpNote("4")
            RT.InsertString(" / 100EI")
            RT.InsertString(" < [v] = l / 250")
            RT.InsertLineString("")

            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)
            Input(nFileNum, fhD0)
            Input(nFileNum, fBjD)
            RT.InsertString("面板最大挠度计算值 v = " & Format(fYn, "###0.000"))
            RT.InsertString("×" & Format(fxijB, "###0.000"))
            RT.InsertString("×" & Format(fqzD, "###0"))
            Call WriteUpNote("4")
            RT.InsertString("/(100×" & Format(f2, "###0"))
            RT.InsertString("×" & Format(fhD0, "###0"))
            RT.InsertString(")=" & Format(fBjD, "###0.000") & "mm")
            RT.InsertLineString("")
            ' The span for the span/250 limit text, then the flag.
            Input(nFileNum, fxijB)
            Input(nFileNum, lrDmCcHd)
            If lrDmCcHd = 1 Then
                WriteW("面板的最大挠度小于" & Format(fxijB, "###0.0") & "/250,满足要求!", True, True, False)
            Else
                WriteW("面板的最大挠度大于" & Format(fxijB, "###0.0") & "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If

            RT.InsertLineString("")
            Call SetDefault()
        Else
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            RT.InsertString("面板的截面惯性矩I和截面抵抗矩W分别为:")
            RT.InsertLineString("")
            RT.InsertString("W=" & Format(fxijB, "###0.000") & "cm")
            Call WriteUpNote("3")
            RT.InsertString("     I=" & Format(fqzD, "###0.000") & "cm")
            Call WriteUpNote("4")
            RT.InsertString("")
            RT.InsertLineString("")

            Call WriteT3("(1)抗弯强度计算")
            RT.InsertLineString("")

            Call WriteZWL_U_D("             f = γ&0&M / W < [f]", True, False)
            Call WriteZWL_U_D("其中 f —— 面板的抗弯强度计算值(N/mm#2#)；", True, False)
            Call WriteZWL_U_D("　　 M —— 面板的最大弯矩(N.mm)；", True, False)
            Call WriteZWL_U_D("　　 W —— 面板的净截面抵抗矩；", True, False)
            ' [f] for the simple-span bending check.
            Input(nFileNum, f2)
            RT.InsertString("   [f] —— 面板的抗弯强度设计值，取")
            RT.InsertString(Format(f2, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            RT.InsertString("；")
            RT.InsertLineString("")

            ' The same three coefficients as in the continuous branch. fZX is read but not
            ' printed, because this branch has no shear check.
            Input(nFileNum, fM0)
            Input(nFileNum, fZX)
            Input(nFileNum, fYn)
            RT.InsertString("            M = " & Format(fM0, "###0.000") & "ql")
            Call WriteUpNote("2")
            RT.InsertLineString("")
            ' The partial factors, read here exactly as in the continuous branch.
            Input(nFileNum, ff0)
            Input(nFileNum, f1)
            RT.InsertString("其中 q —— 荷载设计值(kN/m)；")
            RT.InsertLineString("")
            ' Moment inputs q1, q2 and l, then M, in the same order and format as the continuous
            ' branch.
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)
            Input(nFileNum, f0)
            RT.InsertString("经计算得到 M = " & Format(fM0, "###0.000"))
            RT.InsertString("×(" & Format(ff0, "###0.00"))
            RT.InsertString("×" & Format(fxijB, "###0.000"))
            RT.InsertString("+" & Format(f1, "###0.00"))
            RT.InsertString("×" & Format(fqzD, "###0.000"))
            RT.InsertString(")×" & Format(f2, "###0.000"))
            RT.InsertString("×" & Format(f2, "###0.000"))
            RT.InsertString("=" & Format(f0, "###0.000") & "kN.m")
            RT.InsertLineString("")
            ' M, W and f. The stress line matches the continuous branch.
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)
            RT.InsertString("经计算得到面板抗弯强度计算值 f = " & Format(gfImp_XiShu, "###0.000") & "×")
            RT.InsertString(Format(fxijB, "###0.000") & "×1000×1000/")
            RT.InsertString(Format(fqzD, "###0") & "=")
            RT.InsertString(Format(f2, "###0.000") & "N/mm")
            Call WriteUpNote("2")
            RT.InsertString("")
            RT.InsertLineString("")
            ' Bending flag of the simple branch; the deflection check follows directly, with no
            ' shear part.
            Input(nFileNum, lrDmCcHd)
            If lrDmCcHd = 1 Then
                WriteW("面板的抗弯强度验算 f < [f],满足要求!", True, True, False)
            Else
                WriteW("面板的抗弯强度验算 f > [f],不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If
            RT.InsertLineString("")
            Call SetDefault()
            Call WriteT3("(2)挠度计算")
            RT.InsertLineString("")
            ' fYn is printed as a whole number here (for example 5) over 384EI. The continuous
            ' branch prints it with three decimals over 100EI.
            RT.InsertString("             v = " & Format(fYn, "###0") & "ql")
            Call WriteUpNote("4")
            RT.InsertString(" / 384EI")
            RT.InsertString(" < [v] = l / 250")
            RT.InsertLineString("")

            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)
            Input(nFileNum, fhD0)
            Input(nFileNum, fBjD)
            RT.InsertString("面板最大挠度计算值 v = " & Format(fYn, "###0"))
            RT.InsertString("×" & Format(fxijB, "###0.000"))
            RT.InsertString("×" & Format(fqzD, "###0"))
            Call WriteUpNote("4")
            RT.InsertString("/(384×" & Format(f2, "###0"))
            RT.InsertString("×" & Format(fhD0, "###0"))
            RT.InsertString(")=" & Format(fBjD, "###0.000") & "mm")
            RT.InsertLineString("")

            ' The span for the span/250 limit text, then the flag.
            Input(nFileNum, fxijB)
            Input(nFileNum, lrDmCcHd)
            If lrDmCcHd = 1 Then
                WriteW("面板的最大挠度小于" & Format(fxijB, "###0.0") & "/250,满足要求!", True, True, False)
            Else
                WriteW("面板的最大挠度大于" & Format(fxijB, "###0.0") & "/250,不满足要求，建议增加面板下木方（次龙骨）根数!", False, True, True)
                gblnOpt = False
            End If
            RT.InsertLineString("")
            Call SetDefault()
        End If

        RT = Nothing

    End Sub

    ''' <summary>
    ''' Prints a beam-bottom face panel. nTp_JS picks either the beam-load block with book function
    ''' 5, or the panel's own q1 and q2 lines followed by book function 18 (value 5) or 7.
    ''' nMark_GuiFan 3 and 5 wrap the loads in an importance-factor bracket.
    ''' </summary>
    Private Sub WriteBeamPlate(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim nTp_JS As Long
        Dim f2 As Single, fxijB As Single, fqzD As Single, f0 As Single, f1 As Single

        ' The model flag is read before the first text, so it decides the whole record shape.
        Input(nFileNum, nTp_JS)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1
        RT.InsertLineString("")

        ' Values up to 3, including 0 and negatives, plus 6 and 8, go to the multi-span model,
        ' whose loads come from Write_MB_ProduceA.
        If nTp_JS <= 3 Or nTp_JS = 6 Or nTp_JS = 8 Then
            RT.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照多跨连续梁计算。")
            RT.InsertLineString("")
            Call Write_MB_ProduceA(nFileNum, strWork)             '梁模板作用及验算简述
            Call ComMB_Fun.WriteBookFunction(5, nFileNum, strWork, strPath, 1, False)        '计算模板面板
        Else
            ' Only 5 is called simple span. Every other value reaching here is called three-span
            ' and ends in book function 7.
            If nTp_JS = 5 Then
                RT.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照简支梁计算。")
            Else
                RT.InsertString("面板为受弯结构,需要验算其抗弯强度和刚度。模板面板的按照三跨连续梁计算。")
            End If
            RT.InsertLineString("")

            ' Width, two dead-load values, a further dead load and the result q1, as in
            ' WriteSlabPlate.
            Input(nFileNum, f0)
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            ' Codes 3 and 5 open a bracket after the factor, and the closing )= below is printed
            ' only for the same two codes, so the brackets always match.
            If nMark_GuiFan = 3 Then
                RT.InsertString("考虑0.9的结构重要系数，静荷载标准值 q1 = 0.9×(" & Format(fxijB, "###0.000"))
            ElseIf nMark_GuiFan = 5 Then
                RT.InsertString("考虑结构重要系数，静荷载标准值 q1 =" & Format(n_fXishu, "###0.00") & "×(" & Format(fxijB, "###0.000"))
            Else
                RT.InsertString("静荷载标准值 q1 = " & Format(fxijB, "###0.000"))
            End If
            RT.InsertString("×" & Format(fqzD, "###0.000"))
            RT.InsertString("×" & Format(f0, "###0.000"))
            RT.InsertString("+" & Format(f1, "###0.000"))
            RT.InsertString("×" & Format(f0, "###0.000"))
            If nMark_GuiFan = 3 Then
                RT.InsertString(")=" & Format(f2, "###0.000") & "kN/m")
            ElseIf nMark_GuiFan = 5 Then
                RT.InsertString(")=" & Format(f2, "###0.000") & "kN/m")
            Else
                RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")
            End If

            RT.InsertLineString("")

            ' Width, construction load, stacking load and the result q2.
            Input(nFileNum, f0)
            Input(nFileNum, fxijB)
            Input(nFileNum, fqzD)
            Input(nFileNum, f2)

            ' The default q2 text opens its own bracket. Codes 3 and 5 open it after the factor
            ' instead, so all three close with the same )×.
            If nMark_GuiFan = 3 Then
                RT.InsertString("考虑0.9的结构重要系数，活荷载标准值 q2 = 0.9×(" & Format(fxijB, "###0.000"))
            ElseIf nMark_GuiFan = 5 Then
                RT.InsertString("考虑结构重要系数，活荷载标准值 q2 =" & Format(n_fXishu, "###0.00") & "×(" & Format(fxijB, "###0.000"))
            Else
                RT.InsertString("活荷载标准值 q2 = (" & Format(fxijB, "###0.000"))
            End If
            RT.InsertString("+" & Format(fqzD, "###0.000"))
            RT.InsertString(")×" & Format(f0, "###0.000"))
            RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")
            RT.InsertLineString("")
            ' The book function number depends only on nTp_JS, with 5 keeping the simple-span
            ' model the text announced.
            If nTp_JS = 5 Then
                Call ComMB_Fun.WriteBookFunction(18, nFileNum, strWork, strPath, 1, False)
            Else
                Call ComMB_Fun.WriteBookFunction(7, nFileNum, strWork, strPath, 1, False)
            End If
        End If

        RT = Nothing

    End Sub

    ''' <summary>
    ''' Prints the beam-load block: the concrete line load, the formwork line load, the live point
    ''' load, then the factored uniform load and the factored point load. It reads 19 values in all
    ''' and is shared by Cal_Beam_Down_WoodTuo and WriteBeamPlate, whose records both contain this
    ''' block.
    ''' </summary>
    Private Sub Write_MB_ProduceA(ByVal nFileNum As Integer, ByVal strWork As String)

        Dim f0 As Single, fxijB As Single, fqzD As Single, f1 As Single, f2 As Single

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1
        RT.InsertString("作用荷载包括梁与模板自重荷载，施工活荷载等。")
        RT.InsertLineString("")

        Call WriteT3("1.荷载的计算：")
        RT.InsertLineString("")
        ' q1 = a×b×c, four reads with the result last.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        Input(nFileNum, f2)
        RT.InsertString("(1)模板计算单元承受钢筋混凝土线荷载标准值(kN/m)：")
        RT.InsertLineString("")
        Call WriteSpace(12)
        RT.InsertString("q")
        Call WriteDownNote("1")
        RT.InsertString(" = " & Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fxijB, "###0.000") & "×")
        RT.InsertString(Format(fqzD, "###0.000"))
        RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")
        RT.InsertLineString("")
        RT.InsertLineString("")
        ' q2 = a×b×(2c+d)/d, five reads with d printed twice. For example
        ' 0.500×1.000×(2×0.600+0.300)/0.300 = 2.500 kN/m.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        RT.InsertString("(2)模板的自重线荷载(kN/m)：")
        RT.InsertLineString("")
        Call WriteSpace(12)
        RT.InsertString("q")
        Call WriteDownNote("2")
        RT.InsertString(" = " & Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fxijB, "###0.000") & "×(2×")
        RT.InsertString(Format(fqzD, "###0.000") & "+")
        RT.InsertString(Format(f1, "###0.000") & ")/")
        RT.InsertString(Format(f1, "###0.000"))
        RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")
        RT.InsertLineString("")
        RT.InsertLineString("")
        RT.InsertString("(3)活荷载为施工荷载标准值与振捣混凝土时产生的荷载(kN)：")
        RT.InsertLineString("")
        RT.InsertLineString("")
        ' P1 = (a+b)×c×d, five reads with the result last.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        RT.InsertString("经计算得到，活荷载标准值 P")
        Call WriteDownNote("1")
        RT.InsertString(" = (" & Format(f0, "###0.000") & "+")
        RT.InsertString(Format(fxijB, "###0.000") & ")×")
        RT.InsertString(Format(fqzD, "###0.000") & "×")
        RT.InsertString(Format(f1, "###0.000"))
        RT.InsertString("=" & Format(f2, "###0.000") & "kN")
        RT.InsertLineString("")
        RT.InsertLineString("")
        ' Two dead values and the factored q. Both terms print fDeadL_XiShu, e.g. 1.20×3.000 +
        ' 1.20×0.500 = 4.200 kN/m.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        If nMark_GuiFan = 3 Then
            RT.InsertString("考虑0.9的结构重要系数，均布荷载 q = 0.9×(")
        ElseIf nMark_GuiFan = 5 Then
            RT.InsertString("考虑结构重要系数，均布荷载 q =" & Format(n_fXishu, "###0.00") & "×(")
        Else
            RT.InsertString("均布荷载 q = ")
        End If
        RT.InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
        RT.InsertString(Format(f0, "###0.000") & "+")
        RT.InsertString(Format(fDeadL_XiShu, "###0.00") & "×")
        ' The bracket opened for codes 3 and 5 is closed here, matching the test above.
        If nMark_GuiFan = 3 Or nMark_GuiFan = 5 Then
            RT.InsertString(Format(fxijB, "###0.000") & ")=")
        Else
            RT.InsertString(Format(fxijB, "###0.000") & "=")
        End If
        RT.InsertString(Format(fqzD, "###0.000") & "kN/m")
        RT.InsertLineString("")
        ' Live value and factored P, e.g. 1.40×2.000 = 2.800 kN. The 0.9 or n_fXishu prefix has no
        ' bracket to close.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        If nMark_GuiFan = 3 Then
            RT.InsertString("考虑0.9的结构重要系数，集中荷载 P = 0.9×")
        ElseIf nMark_GuiFan = 5 Then
            RT.InsertString("考虑结构重要系数，集中荷载 P =" & Format(n_fXishu, "###0.00") & "×")
        Else
            RT.InsertString("集中荷载 P = ")
        End If

        RT.InsertString(Format(fLiveL_XiShu, "###0.00") & "×")
        RT.InsertString(Format(f0, "###0.000") & "=")
        RT.InsertString(Format(fxijB, "###0.000") & "kN")
        RT.InsertLineString("")
        RT.InsertLineString("")
        RT = Nothing
    End Sub

    ''' <summary>
    ''' Prints the three line loads, then factored dead q1 and live q2. It uses the global partial
    ''' factors, so WriteBasicValue must have run first. Its reads are part of the joist and tube
    ''' records that call it.
    ''' </summary>
    Private Sub WriteLianLoad(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim f0 As Single, fxijB As Single, fqzD As Single, f1 As Single, f2 As Single

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        ' q11 = a×b×c, four reads. For example 25.100×0.120×0.300 = 0.904 kN/m, the value the q1
        ' example below uses.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        Input(nFileNum, f2)
        RT.InsertString("(1)钢筋混凝土板自重(kN/m)：")
        RT.InsertLineString("")
        Call WriteSpace(12)
        RT.InsertString("q")
        Call WriteDownNote("11")
        RT.InsertString(" = " & Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fxijB, "###0.000") & "×")
        RT.InsertString(Format(fqzD, "###0.000"))
        RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")
        RT.InsertLineString("")
        RT.InsertLineString("")
        ' q12 = a×b, three reads. For example 0.350×0.300 = 0.105 kN/m.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, f2)
        RT.InsertString("(2)模板的自重线荷载(kN/m)：")
        RT.InsertLineString("")
        Call WriteSpace(12)
        RT.InsertString("q")
        Call WriteDownNote("12")
        RT.InsertString(" = " & Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fxijB, "###0.000"))
        RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")
        RT.InsertLineString("")
        RT.InsertLineString("")
        RT.InsertString("(3)活荷载为施工荷载标准值与堆放产生的荷载(kN/m)：")
        RT.InsertLineString("")
        ' q2 = (construction + stacking) × width, four reads with the result last.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        RT.InsertString("经计算得到，活荷载标准值 q")
        Call WriteDownNote("2")
        RT.InsertString(" = (" & Format(f0, "###0.000") & "+")
        RT.InsertString(Format(fxijB, "###0.000") & ")×")
        RT.InsertString(Format(f1, "###0.000"))
        RT.InsertString("=" & Format(f2, "###0.000") & "kN/m")
        RT.InsertLineString("")
        ' Both dead components take gfDeadL_XiShu: 1.20×0.904 + 1.20×0.105 = 1.211 kN/m.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        RT.InsertString("静荷载 q1 = ")
        RT.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×")
        RT.InsertString(Format(f0, "###0.000") & "+")
        RT.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×")
        RT.InsertString(Format(fxijB, "###0.000") & "=")
        RT.InsertString(Format(fqzD, "###0.000") & "kN/m")
        RT.InsertLineString("")
        ' For example, 1.40×0.900 = 1.260 kN/m; the result is the file's.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        RT.InsertString("活荷载 q2 = ")
        RT.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×")
        RT.InsertString(Format(f0, "###0.000") & "=")
        RT.InsertString(Format(fxijB, "###0.000") & "kN/m")
        RT.InsertLineString("")

        RT = Nothing
    End Sub

    ''' <summary>
    ''' Prints the three-span continuous results M = 0.1ql², Q = 0.6ql and N = 1.1ql. Each line
    ''' reads three fields, with the result last.
    ''' </summary>
    Private Sub WriteLianMQ(ByVal nFileNum As Integer, ByVal strPath As String)

        Dim f0 As Single, fxijB As Single, fqzD As Single

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        ' Moment line: span, q and M. The span is printed twice for l², e.g. 0.1×4.00×0.90×0.90 =
        ' 0.324 kN·m.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        RT.InsertString("最大弯矩 M = 0.1ql")
        Call WriteUpNote("2")
        RT.InsertString("=0.1×" & Format(fxijB, "###0.00"))
        RT.InsertString("×" & Format(f0, "###0.00"))
        RT.InsertString("×" & Format(f0, "###0.00"))
        RT.InsertString("=" & Format(fqzD, "###0.000") & "kN.m")
        RT.InsertLineString("")
        ' Shear line: two operands and Q, printed as 0.6×a×b. For example 0.6×4.000×0.900 = 2.160
        ' kN.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        RT.InsertString("最大剪力 Q=0.6×")
        RT.InsertString(Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fxijB, "###0.000") & "=")
        RT.InsertString(Format(fqzD, "###0.000") & "kN")
        RT.InsertLineString("")
        ' Support line: two operands and N, printed as 1.1×a×b. For example 1.1×4.000×0.900 =
        ' 3.960 kN.
        Input(nFileNum, f0)
        Input(nFileNum, fxijB)
        Input(nFileNum, fqzD)
        RT.InsertString("最大支座力 N=1.1×")
        RT.InsertString(Format(f0, "###0.000") & "×")
        RT.InsertString(Format(fxijB, "###0.000") & "=")
        RT.InsertString(Format(fqzD, "###0.000") & "kN")
        RT.InsertLineString("")
        RT = Nothing
    End Sub

    ''' <summary>
    ''' Prints the overall overturning check M_T &lt; M_R, which appears only when wind is
    ''' considered.
    ''' </summary>
    Public Sub WriteFrameStability(ByVal nFileNum As Integer, ByVal nType As Long, ByVal strPath As String)
        Dim strType_Sect As String

        ' Generic slots. nFK_LZ_Crane is a Single despite its prefix, so the file may hold a
        ' fractional value there.
        Dim f0 As Single, f1 As Single, f2 As Single, THK As Single, fJJ_Worker As Single, nFK_LZ_Crane As Single
        Dim fB As Single, fT As Single, fJg As Single

        Dim nTs_Stable As Integer

        strType_Sect = ""
        ' Leading text field, consumed so the numeric fields line up.
        Input(nFileNum, strType_Sect)
        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        ' blnWind comes from project data via Write_Jing_Book. Only 1 prints the check; any other
        ' value consumes the record silently.
        If blnWind = 1 Then
            RT.InsertLineString("依据规范JGJ166-2016,碗扣式模板支架应进行整体抗倾覆验算。")
            RT.InsertLineString("支架的抗倾覆验算应满足下式要求：")
            Call WriteS_U_D("        M&T&<M&R&", True, False)
            Call WriteS_U_D("式中： M&T&－支架的倾覆力矩设计值；", True, False)
            Call WriteS_U_D("　　　 M&R&－支架的抗倾覆力矩设计值。", True, False)

            Call WriteSpace(16)

            Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\WK-Stability.bmp", 100, 100)

            Call SetDefault()

            RT.InsertLineString("")

            ' Seven M_R values: f0 appears squared and twice more, f1 three times, then f2, THK,
            ' fJJ_Worker, nFK_LZ_Crane and the result fB.
            Input(nFileNum, f0)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, THK)
            Input(nFileNum, fJJ_Worker)
            Input(nFileNum, nFK_LZ_Crane)
            Input(nFileNum, fB)
            ' M_R is printed from seven values. f2/f1/THK is the only arithmetic done here, e.g.
            ' 400/20/2 = 10.000. A zero in f1 or THK makes that printed term non-finite; the
            ' result fB still comes from the file.
            Call WriteS_U_D("抗倾覆力矩 M&R&=" & Format(f0, "###0.000") & "#2#×" & Format(f1, "###0.000") & "×(" & Format(f2 / f1 / THK, "###0.000") & "+" & Format(fJJ_Worker, "###0.000") & ")+2×(" & Format(nFK_LZ_Crane, "###0.000") & "×" & Format(f0, "###0.000") & "×" & Format(f1, "###0.000") & ")×" & Format(f0, "###0.000") & "/2=" & Format(fB, "###0.000") & "kN.m", True, False)
            ' The M_T operand and its result. M_T is printed as 3×γ0×operand.
            Input(nFileNum, f0)
            Input(nFileNum, f1)
            ' M_T = 3·γ0·f0; with γ0 1.00 and 12.500 the file's result would be 37.500.
            Call WriteS_U_D("倾覆力矩 M&T&=3×" & Format(gfImp_XiShu, "###0.000") & "×" & Format(f0, "###0.000") & " = " & Format(f1, "###0.000") & "kN.m", True, False)

            ' Pass flag: 1 prints the pass line, and anything else prints the failing text with
            ' advice and clears gblnOpt.
            Input(nFileNum, nTs_Stable)
            If nTs_Stable = 1 Then
                Call SetRed_Color()
                Call WriteS_U_D(" 碗扣支架整体抗倾覆验算 M&T& < M&R&，满足整体稳定性要求！", True, False)
            Else
                Call SetGreen_Color()
                Call WriteS_U_D(" 碗扣支架整体抗倾覆验算 M&T& > M&R&，不满足整体稳定性要求！", True, True)
                Call WriteS_U_D(" 建议增加支架宽度或采取其他措施增加抗倾覆力！", True, True)
                gblnOpt = False
            End If
            ' SetDefault(False) resets the colour set for the verdict before the next section.
            Call SetDefault(False)
        Else
            ' Nothing is printed without wind, but the record is still consumed. The wind branch
            ' reads seven values, two more and the flag; this reads nine values and the flag, so
            ' both leave the file at the same place.
            Input(nFileNum, f0)
            Input(nFileNum, f1)
            Input(nFileNum, f2)
            Input(nFileNum, THK)
            Input(nFileNum, fJJ_Worker)
            Input(nFileNum, nFK_LZ_Crane)
            Input(nFileNum, fB)
            Input(nFileNum, fT)
            Input(nFileNum, fJg)
            Input(nFileNum, nTs_Stable)
            Call WriteZWL_U_D("因不考虑风荷载，所以不需要进行整体抗倾覆验算。", True, False)
            Call SetDefault()
        End If
        RT = Nothing
    End Sub

    ''' <summary>
    ''' Prints the foundation check p_k = N/A_g ≤ γ_u·f_a. ff2 is the pressure and fHK is γ_u.
    ''' </summary>
    Private Sub WriteBaseForce(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim strType_Sect As String
        ' The pressure, γ_u and the two capacity values are Doubles, and N is a Single. The
        ' division and comparison below therefore run in Double.
        Dim ff0 As Double, fW As Single, fHK As Double, fQz As Integer, ff2 As Double
        Dim ff1 As Double

        strType_Sect = ""
        ' Leading text field, consumed so the numbers line up.
        Input(nFileNum, strType_Sect)

        Dim FO As MyRechTxt2
        FO = frmTestMyControl.MyRechTxt1

        FO.InsertString("立杆基础底面的平均压力应满足下式的要求")
        FO.InsertLineString("")
        Call WriteZW_U_D("    p&k&=N/A&g& ≤ γ&u&f&a&", True, False)

        ' γ_u, p_k, N and A_g, in this order. p_k is printed as given, not computed from N/A_g
        ' here.
        Input(nFileNum, fHK)
        Input(nFileNum, ff2)
        Input(nFileNum, fW)
        Input(nFileNum, ff0)

        Call WriteZW_U_D("其中  p&k& —— 脚手架立杆基础底面处的平均压力设计值，p&k& =N/A&g&=" & Format(ff2, "###0.00") & " (kPa)", True, False)
        Call WriteZW_U_D("      N —— 上部结构传至基础顶面的轴向力设计值 N = " & Format(fW, "###0.00") & "kN", True, False)
        FO.InsertString("      Ag")
        FO.InsertString(" —— 基础底面面积 (m")
        Call WriteUpNote("2")
        FO.InsertString(")；Ag")
        FO.InsertString(" = " & Format(ff0, "###0.00"))
        FO.InsertLineString("")
        Call WriteZWL_U_D("      γ&u& —— 永久荷载和可变荷载分项系数加权平均值，γ&u& = " & Format(fHK, "###0.000"), True, False)
        ' Read once and used twice: divided by γ_u for the printed f_a, and kept in ff1 for the
        ' verdict. A zero γ_u gives an infinite Double rather than an error.
        Input(nFileNum, fW)
        FO.InsertString("     f")
        Call WriteDownNote("a")
        FO.InsertString(" —— 地基承载力设计值 (kN/m")
        Call WriteUpNote("2")
        FO.InsertString(")；f")
        Call WriteDownNote("a")
        ' The printed f_a is this value divided by γ_u, e.g. 260/1.300 = 200.00.
        FO.InsertString(" = " & Format(fW / fHK, "###0.00"))
        FO.InsertLineString("")
        ' ff1 keeps this value because fW is reused for m_f and f_ak below, and the verdict
        ' compares the pressure against it.
        ff1 = fW

        FO.InsertString("地基承载力设计值应按下式计算")
        FO.InsertLineString("")

        FO.InsertString("                   f")
        Call WriteDownNote("a")
        FO.InsertString(" = m")
        Call WriteDownNote("f")
        FO.InsertString(" × f")
        Call WriteDownNote("ak")
        FO.InsertLineString("")
        ' fW is reused for m_f and then f_ak, printed only. The verdict relies on ff1, saved
        ' before these reads.
        Input(nFileNum, fW)

        FO.InsertString("其中  m")
        Call WriteDownNote("f")
        FO.InsertString(" —— 脚手架地基承载力调整系数；m")
        Call WriteDownNote("f")
        FO.InsertString(" = " & Format(fW, "###0.00"))
        FO.InsertLineString("")

        Input(nFileNum, fW)
        FO.InsertString("     f")
        Call WriteDownNote("ak")
        FO.InsertString(" —— 地基承载力特征值；f")
        Call WriteDownNote("ak")
        FO.InsertString(" = " & Format(fW, "###0.00"))
        FO.InsertLineString("")

        ' A trailing Integer closes the record. It is read so the next writer starts on its own
        ' fields, and the verdict does not use it.
        Input(nFileNum, fQz)

        ' Decided here from two values rather than a file flag; pressure equal to capacity passes.
        If ff2 <= ff1 Then
            WriteW("地基承载力的计算满足要求!", True, True, False)
        Else
            gblnOpt = False
            WriteW("地基承载力的计算不满足要求! 建议处理地基，提高地基承载力或增加立杆", False, True, True)
        End If

        Call SetDefault()
        FO = Nothing

    End Sub

    ''' <summary>
    ''' Prints a multi-span beam from results and pictures in the work folder. nMark_Txt 1–5 picks
    ''' the member name and the LBEAM or GBEAM picture set. Other values print no name or picture
    ''' but read the same fields.
    ''' </summary>
    Private Sub WriteTuoL_DuoKua(ByVal nMark_Txt As Long, ByVal nFileNum As Integer, _
                                 ByVal strWork As String, ByVal strPath As String)

        ' The Single slots are reused across groups; for instance, f1 holds P, then M, then the
        ' shear Q and the span.
        Dim f1 As Single, f2 As Single, fe As Single, f0 As Single, fT As Single, fA As Single, fU As Single
        Dim nX_Tp As Integer
        Dim strMess As String
        Dim nTs_Stable As Integer, nTp_LrJg As Integer
        Dim nS_JS As Integer
        Dim strQzd As String, strMb_Cm As String

        strMess = ""

        ' Leading text field of the beam record.
        Input(nFileNum, strMess)

        Dim RT As MyRechTxt2
        RT = frmTestMyControl.MyRechTxt1

        ' nMark_Txt 1–5 select the member sentence. Other values print none, but the empty line
        ' after the chain is still written.
        If nMark_Txt = 1 Then
            RT.InsertString("托梁按照集中与均布荷载下多跨连续梁计算。")
        ElseIf nMark_Txt = 2 Then
            RT.InsertString("外龙骨按照集中多跨连续梁计算。")
        ElseIf nMark_Txt = 3 Then
            RT.InsertString("内龙骨按照均布荷载下多跨连续梁计算。")
        ElseIf nMark_Txt = 4 Then
            RT.InsertString("B 柱箍按照集中荷载下多跨连续梁计算。")
        ElseIf nMark_Txt = 5 Then
            RT.InsertString("H 柱箍按照集中荷载下多跨连续梁计算。")
        End If
        RT.InsertLineString("")

        ' First use of nTp_LrJg: a load-kind code, where 1 prints P as a number. It is reused
        ' further down for the member code.
        Input(nFileNum, nTp_LrJg)
        Input(nFileNum, f1)
        Input(nFileNum, f2)
        ' Loads at or below 0.001 count as absent and their line is left out. Nothing is read
        ' inside these blocks, so the file position is unaffected.
        If f1 > 0.001 Then
            ' 1 prints a single value for P; any other value refers the reader to the picture.
            If nTp_LrJg = 1 Then    '支座反力
                If nMark_Txt = 1 Then
                    RT.InsertString("集中荷载取次龙骨的支座力 P= ")
                    RT.InsertString(Format(f1, "###0.000") & "kN")
                ElseIf nMark_Txt = 2 Then
                    RT.InsertString("集中荷载面板的支座力 P= ")
                    RT.InsertString(Format(f1, "###0.000") & "kN")
                End If
            Else
                If nMark_Txt = 1 Then
                    RT.InsertString("次龙骨的支座力，如图所示。")
                ElseIf nMark_Txt = 2 Then
                    RT.InsertString("面板的支座力，如图所示。")
                End If
            End If

            RT.InsertLineString("")
        End If
        ' For nMark_Txt 2, or values outside 1 and 3–5, a uniform load above 0.001 adds only an
        ' empty line.
        If f2 > 0.001 Then
            If nMark_Txt = 1 Then
                RT.InsertString("均布荷载取托梁的自重 q= ")
                RT.InsertString(Format(f2, "###0.000") & "kN/m。")
            ElseIf nMark_Txt = 3 Then
                RT.InsertString("均布荷载取面板的侧压力 q= ")
                RT.InsertString(Format(f2, "###0.000") & "kN/m。")
            ElseIf nMark_Txt = 4 Then
                RT.InsertString("均布荷载取面板的侧压力 q= ")
                RT.InsertString(Format(f2, "###0.000") & "kN/m。")
            ElseIf nMark_Txt = 5 Then
                RT.InsertString("均布荷载取面板的侧压力 q= ")
                RT.InsertString(Format(f2, "###0.000") & "kN/m。")
            End If
            RT.InsertLineString("")
        End If
        Call WriteSpace(16)
        If nMark_Txt = 1 Then
            ' These pictures come from strWork, the per-run folder, whereas fixed diagrams come
            ' from strPath\BMP.
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 4 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 5 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CA_LBEAM.WMF", 100, 100)
        End If
        Call SetDefault()
        Call WriteSpace(28)
        ' The caption repeats the member name chosen by nMark_Txt, then the diagram label.
        If nMark_Txt = 1 Then
            RT.InsertString("托梁")
        ElseIf nMark_Txt = 2 Then
            RT.InsertString("外龙骨")
        ElseIf nMark_Txt = 3 Then
            RT.InsertString("内龙骨")
        ElseIf nMark_Txt = 4 Then
            RT.InsertString("B 柱箍")
        ElseIf nMark_Txt = 5 Then
            RT.InsertString("H 柱箍")
        End If
        RT.InsertString("计算简图")

        RT.InsertLineString("")
        Call WriteSpace(16)
        ' MM pictures follow under the moment-diagram caption, then QQ under shear, CV under the
        ' deflection loading and VV under deflection, all from strWork.
        If nMark_Txt = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 4 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "MM_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 5 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "MM_LBEAM.WMF", 100, 100)
        End If
        Call SetDefault()
        Call WriteSpace(28)
        If nMark_Txt = 1 Then
            RT.InsertString("托梁")
        ElseIf nMark_Txt = 2 Then
            RT.InsertString("外龙骨")
        ElseIf nMark_Txt = 3 Then
            RT.InsertString("内龙骨")
        ElseIf nMark_Txt = 4 Then
            RT.InsertString("B 柱箍")
        ElseIf nMark_Txt = 5 Then
            RT.InsertString("H 柱箍")
        End If
        RT.InsertString("弯矩图(kN.m)")

        RT.InsertLineString("")
        Call WriteSpace(16)
        If nMark_Txt = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 4 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "QQ_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 5 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "QQ_LBEAM.WMF", 100, 100)
        End If
        Call SetDefault()
        Call WriteSpace(28)
        If nMark_Txt = 1 Then
            RT.InsertString("托梁")
        ElseIf nMark_Txt = 2 Then
            RT.InsertString("外龙骨")
        ElseIf nMark_Txt = 3 Then
            RT.InsertString("内龙骨")
        ElseIf nMark_Txt = 4 Then
            RT.InsertString("B 柱箍")
        ElseIf nMark_Txt = 5 Then
            RT.InsertString("H 柱箍")
        End If
        RT.InsertString("剪力图(kN)")

        RT.InsertLineString("")
        RT.InsertString("变形的计算按照规范要求采用静荷载标准值，受力图与计算结果如下：")
        RT.InsertLineString("")
        Call WriteSpace(16)
        If nMark_Txt = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 4 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CV_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 5 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "CV_LBEAM.WMF", 100, 100)
        End If
        Call SetDefault()
        Call WriteSpace(28)
        If nMark_Txt = 1 Then
            RT.InsertString("托梁")
        ElseIf nMark_Txt = 2 Then
            RT.InsertString("外龙骨")
        ElseIf nMark_Txt = 3 Then
            RT.InsertString("内龙骨")
        ElseIf nMark_Txt = 4 Then
            RT.InsertString("B 柱箍")
        ElseIf nMark_Txt = 5 Then
            RT.InsertString("H 柱箍")
        End If
        RT.InsertString("变形计算受力图")

        RT.InsertLineString("")
        Call WriteSpace(16)
        If nMark_Txt = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 4 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "VV_GBEAM.WMF", 100, 100)
        ElseIf nMark_Txt = 5 Then
            Call PowerBmp.Pow_InsertBmpFile(strWork & "VV_LBEAM.WMF", 100, 100)
        End If
        Call SetDefault()
        Call WriteSpace(28)
        If nMark_Txt = 1 Then
            RT.InsertString("托梁")
        ElseIf nMark_Txt = 2 Then
            RT.InsertString("外龙骨")
        ElseIf nMark_Txt = 3 Then
            RT.InsertString("内龙骨")
        ElseIf nMark_Txt = 4 Then
            RT.InsertString("B 柱箍")
        ElseIf nMark_Txt = 5 Then
            RT.InsertString("H 柱箍")
        End If
        RT.InsertString("变形图(mm)")
        RT.InsertLineString("")

        ' M, the support force F and V are read whatever nMark_Txt is, so the record shape does
        ' not depend on it.
        Input(nFileNum, f1)
        Input(nFileNum, f0)
        Input(nFileNum, fT)
        RT.InsertString("经过计算得到最大弯矩 M= ")
        RT.InsertString(Format(f1, "###0.000") & "kN.m")
        RT.InsertLineString("")
        RT.InsertString("经过计算得到最大支座 F= ")
        RT.InsertString(Format(f0, "###0.000") & "kN")
        RT.InsertLineString("")
        RT.InsertString("经过计算得到最大变形 V= ")
        RT.InsertString(Format(fT, "###0.000") & "mm")
        RT.InsertLineString("")
        ' Second use of nTp_LrJg, now the member code that chooses both nS_JS and the check
        ' layout.
        Input(nFileNum, nTp_LrJg)
        ' And binds tighter than Or, so nS_JS is 1 for two ranges, 400–498 and 600–698; 499 and
        ' 699 fall outside. It only changes the printed bending expression in the branch without a
        ' shear check.
        If nTp_LrJg >= 400 And nTp_LrJg < 499 Or nTp_LrJg >= 600 And nTp_LrJg < 699 Then
            nS_JS = 1
        Else
            nS_JS = 0
        End If
        ' Code 100 gives three checks: bending, shear, and deflection against span/250. Any other
        ' code gives bending and deflection (span/400) only and reads no shear fields.
        If nTp_LrJg = 100 Then
            RT.InsertLineString("")
            If nMark_Txt = 1 Then
                RT.InsertString("顶托梁")
            ElseIf nMark_Txt = 2 Then
                RT.InsertString("外龙骨")
            ElseIf nMark_Txt = 3 Then
                RT.InsertString("内龙骨")
            ElseIf nMark_Txt = 4 Then
                RT.InsertString("B 柱箍")
            ElseIf nMark_Txt = 5 Then
                RT.InsertString("H 柱箍")
            End If
            RT.InsertString("的截面力学参数为")
            RT.InsertLineString("")
            ' The same section record as elsewhere: 0 then W and I; otherwise two unprinted
            ' values, then W and I.
            Input(nFileNum, nX_Tp)
            If nX_Tp = 0 Then
                Input(nFileNum, fe)
                Call WriteZW_U_D("截面抵抗矩 W = " & Format(fe, "###0.00") & "cm", False, False)
                Call WriteUpNote("3")
                RT.InsertString("；")
                RT.InsertLineString("")
                Input(nFileNum, fe)
                Call WriteZW_U_D("截面惯性矩 I = " & Format(fe, "###0.00") & "cm", False, False)
                Call WriteUpNote("4")
                RT.InsertString("；")
                RT.InsertLineString("")
            Else
                RT.InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:")
                RT.InsertLineString("")

                Input(nFileNum, f0)
                Input(nFileNum, fT)
                Input(nFileNum, fe)
                Call WriteZW_U_D("截面抵抗矩 W = " & Format(fe, "###0.00") & "cm", False, False)
                Call WriteUpNote("3")
                RT.InsertString("；")
                RT.InsertLineString("")

                Input(nFileNum, fe)
                Call WriteZW_U_D("截面惯性矩 I = " & Format(fe, "###0.00") & "cm", False, False)
                Call WriteUpNote("4")
                RT.InsertString("；")
                RT.InsertLineString("")
            End If
            '计算抗弯
            strQzd = ""
            ' For nMark_Txt outside 1–5 the name stays empty, and headings then begin directly
            ' with the check title.
            If nMark_Txt = 1 Then
                strQzd = "顶托梁"
            ElseIf nMark_Txt = 2 Then
                strQzd = "外龙骨"
            ElseIf nMark_Txt = 3 Then
                strQzd = "内龙骨"
            ElseIf nMark_Txt = 4 Then
                strQzd = "B柱箍"
            ElseIf nMark_Txt = 5 Then
                strQzd = "H柱箍"
            End If

            Call WriteT3("(1)" & strQzd & "抗弯强度计算")
            RT.InsertLineString("")

            ' M in kN·m, W in mm³, f, and the allowable stress quoted in the verdict.
            Input(nFileNum, f1)
            Input(nFileNum, f0)
            Input(nFileNum, fe)
            Input(nFileNum, fT)

            Call WriteZW_U_D("抗弯计算强度 f =γ&0&M/W =" & Format(gfImp_XiShu, "###0.0"), False, False)
            RT.InsertString("×" & Format(f1, "###0.000") & "×10")
            Call WriteUpNote("6")
            RT.InsertString("/" & Format(f0, "###0.0"))
            RT.InsertString("=" & Format(fe, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            RT.InsertLineString("")

            Input(nFileNum, nTs_Stable)

            ' The bending verdict quotes fT, read last in the group, as its limit.
            If nTs_Stable = 1 Then
                WriteW(strQzd & "的抗弯计算强度小于" & Format(fT, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW(strQzd & "的抗弯计算强度大于" & Format(fT, "###0.0") & "N/mm#2#,不满足要求!建议增加" & strQzd & "数量或调整间距！", False, True, True)
                gblnOpt = False
            End If
            RT.InsertLineString("")
            Call SetDefault()
            Call WriteT3("(2)" & strQzd & "抗剪计算")
            RT.InsertLineString("")
            RT.InsertString("截面抗剪强度必须满足:")
            RT.InsertLineString("")
            Call WriteSpace(32)

            RT.InsertString("T = 3Q/2bh < [T]")
            RT.InsertLineString("")
            Input(nFileNum, f1)
            Input(nFileNum, f0)
            Input(nFileNum, fA)
            Input(nFileNum, fU)
            RT.InsertString("截面抗剪强度计算值 T=3×")
            ' These shear operands print without decimals.
            RT.InsertString(Format(f1, "###0") & "/(2×")
            RT.InsertString(Format(f0, "###0") & "×")
            RT.InsertString(Format(fA, "###0") & ")=")
            RT.InsertString(Format(fU, "###0.000") & "N/mm")
            Call WriteUpNote("2")
            RT.InsertLineString("")
            ' [T] is read after T and printed with two decimals before the shear flag.
            Input(nFileNum, f1)
            RT.InsertString("截面抗剪强度设计值 [T]=")
            RT.InsertString(Format(f1, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            RT.InsertLineString("")

            Input(nFileNum, nTs_Stable)

            If nTs_Stable = 1 Then
                WriteW(strQzd & "的抗剪强度计算满足要求!", True, True, False)
            Else
                WriteW(strQzd & "的抗剪强度计算不满足要求!", False, True, True)
                gblnOpt = False
            End If
            RT.InsertLineString("")
            Call SetDefault()
            Call WriteT3("(3)" & strQzd & "挠度计算 ")
            RT.InsertLineString("")
            ' Computed deflection, printed alone without a formula.
            Input(nFileNum, f1)
            RT.InsertString("最大变形 v =")
            RT.InsertString(Format(f1, "###0.000") & "mm")
            RT.InsertLineString("")
            ' The span for the span/250 limit text, then the flag. The member name is rebuilt into
            ' strMb_Cm for the verdict.
            Input(nFileNum, f1)
            Input(nFileNum, nTs_Stable)
            strMb_Cm = ""
            If nMark_Txt = 1 Then
                strMb_Cm = "顶托梁"
            ElseIf nMark_Txt = 2 Then
                strMb_Cm = "外龙骨"
            ElseIf nMark_Txt = 3 Then
                strMb_Cm = "内龙骨"
            ElseIf nMark_Txt = 4 Then
                strMb_Cm = "B柱箍"
            ElseIf nMark_Txt = 5 Then
                strMb_Cm = "H柱箍"
            End If

            If nTs_Stable = 1 Then
                WriteW(strMb_Cm & "的最大挠度小于" & Format(f1, "###0.0") & "/250,满足要求!", True, True, False)
            Else
                WriteW(strMb_Cm & "的最大挠度大于" & Format(f1, "###0.0") & "/250,不满足要求!建议增加" & strMb_Cm & "数量或调整间距！", False, True, True)
                gblnOpt = False
            End If
            RT.InsertLineString("")
            Call SetDefault()
        Else
            ' This branch builds the member name the same way. An unknown nMark_Txt leaves it
            ' empty.
            strMb_Cm = ""
            If nMark_Txt = 1 Then
                strMb_Cm = "顶托梁"
            ElseIf nMark_Txt = 2 Then
                strMb_Cm = "外龙骨"
            ElseIf nMark_Txt = 3 Then
                strMb_Cm = "内龙骨"
            ElseIf nMark_Txt = 4 Then
                strMb_Cm = "B柱箍"
            ElseIf nMark_Txt = 5 Then
                strMb_Cm = "H柱箍"
            End If
            RT.InsertString(strMb_Cm & "的截面力学参数为")
            RT.InsertLineString("")

            ' The same section flag layout as in the shear branch, so both branches consume the
            ' section part identically.
            Input(nFileNum, nX_Tp)
            If nX_Tp = 0 Then
                Input(nFileNum, fe)
                Call WriteZW_U_D("截面抵抗矩 W = " & Format(fe, "###0.00") & "cm", False, False)
                Call WriteUpNote("3")
                RT.InsertString("；")
                RT.InsertLineString("")
                Input(nFileNum, fe)
                Call WriteZW_U_D("截面惯性矩 I = " & Format(fe, "###0.00") & "cm", False, False)
                Call WriteUpNote("4")
                RT.InsertString("；")
                RT.InsertLineString("")
            Else
                RT.InsertString("本算例中，截面惯性矩I和截面抵抗矩W分别为:")
                RT.InsertLineString("")

                Input(nFileNum, f0)
                Input(nFileNum, fT)
                Input(nFileNum, fe)
                Call WriteZW_U_D("截面抵抗矩 W = " & Format(fe, "###0.00") & "cm", False, False)
                Call WriteUpNote("3")
                RT.InsertString("；")
                RT.InsertLineString("")

                Input(nFileNum, fe)
                Call WriteZW_U_D("截面惯性矩 I = " & Format(fe, "###0.00") & "cm", False, False)
                Call WriteUpNote("4")
                RT.InsertString("；")
                RT.InsertLineString("")
            End If
            '计算抗弯

            Call WriteT3("(1)" & strMb_Cm & "抗弯强度计算")
            RT.InsertLineString("")

            ' M, W, f and the allowable stress, in the same order as in the branch with shear.
            Input(nFileNum, f1)
            Input(nFileNum, f0)
            Input(nFileNum, fe)
            Input(nFileNum, fT)

            Call WriteZW_U_D("抗弯计算强度 f =γ&0&M/W =" & Format(gfImp_XiShu, "###0.0"), False, False)
            RT.InsertString("×" & Format(f1, "###0.000") & "×10")
            Call WriteUpNote("6")
            If nS_JS = 0 Then
                ' When nS_JS is 0 the expression shows a 1.05 divisor, e.g.
                ' 1.0×0.800×10⁶/1.05/5080.0 = 150.0. The stress value itself is the file's.
                RT.InsertString("/1.05/" & Format(f0, "###0.0"))
            Else
                RT.InsertString("/" & Format(f0, "###0.0"))
            End If
            RT.InsertString("=" & Format(fe, "###0.00") & "N/mm")

            Call WriteUpNote("2")
            RT.InsertLineString("")

            Input(nFileNum, nTs_Stable)
            If nTs_Stable = 1 Then
                WriteW(strMb_Cm & "的抗弯计算强度小于" & Format(fT, "###0.0") & "N/mm#2#,满足要求!", True, True, False)
            Else
                WriteW(strMb_Cm & "的抗弯计算强度大于" & Format(fT, "###0.0") & "N/mm#2#,不满足要求!建议增加" & strMb_Cm & "数量或调整间距！", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault()
            Call WriteT3("(2)" & strMb_Cm & "挠度计算")
            RT.InsertLineString("")
            ' Deflection, then the span and the flag. The limit text here is span/400, not
            ' span/250.
            Input(nFileNum, f1)
            RT.InsertString("最大变形 v = ")
            RT.InsertString(Format(f1, "###0.000") & "mm")
            RT.InsertLineString("")
            Input(nFileNum, f1)
            Input(nFileNum, nTs_Stable)
            If nTs_Stable = 1 Then
                WriteW(strMb_Cm & "的最大挠度小于" & Format(f1, "###0.0") & "/400,满足要求!", True, True, False)
            Else
                WriteW(strMb_Cm & "的最大挠度大于" & Format(f1, "###0.0") & "/400,不满足要求!建议增加" & strMb_Cm & "数量或调整间距！", False, True, True)
                gblnOpt = False
            End If

            Call SetDefault()
        End If

        RT = Nothing

    End Sub

    ''' <summary>
    ''' Prints the slab-strength check floor by floor. After the common slab data, a floor count
    ''' drives a loop whose record per floor i holds loads, the moment case, concrete strength, ξ,
    ''' α_s, M_i and i moment values. Its verdict flag follows the rule that 0 means the supports
    ''' must stay; gblnOpt is not touched.
    ''' </summary>
    Private Sub WriteSlabQiangDu(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim nJsb_FsE As Integer
        Dim f0 As Single, f1 As Single, f2 As Single
        Dim fE As Single

        Dim GD_Len As Single, fB As Single
        Dim nTp_Floors As Integer, nFc_Lay As Integer
        Dim i As Integer, nXiuZhen As Integer, flQ As Integer
        Dim nTp_PJ As Integer
        Dim nTs_Stable As Integer
        Dim strMess As String

        strMess = ""
        ' Leading text field, consumed so the slab data lines up.
        Input(nFileNum, strMess)

        Dim FO As MyRechTxt2
        FO = frmTestMyControl.MyRechTxt1

        FO.InsertLineString("")
        Call SetBlackBold()
        FO.InsertString("1.计算楼板强度说明")
        FO.InsertLineString("")
        Call SetDefault()
        FO.InsertLineString("")

        ' Slab span in metres, printed with two decimals.
        Input(nFileNum, GD_Len)
        FO.InsertString("验算楼板强度时按照最不利考虑,楼板的跨度取")
        FO.InsertString(Format(GD_Len, "###0.00") & "m，楼板承受的荷载按照线均布考虑。")
        FO.InsertLineString("")
        ' Rebar grade as an Integer, then A_s in mm² and f_y in N/mm².
        Input(nFileNum, nTp_PJ)

        Input(nFileNum, fB)
        Input(nFileNum, fE)
        FO.InsertString("宽度范围内配筋" & Format(nTp_PJ, "###0") & "级钢筋，")
        FO.InsertString("配筋面积A")
        Call WriteDownNote("s")
        FO.InsertString("=" & Format(fB, "###0.0") & "mm")
        Call WriteUpNote("2")
        FO.InsertString("，f")
        Call WriteDownNote("y")
        FO.InsertString("=" & Format(fE, "###0.0") & "N/mm")
        Call WriteUpNote("2")
        FO.InsertString("。")
        FO.InsertLineString("")
        ' b and h print without decimals, and h0 follows as the third value.
        Input(nFileNum, fB)
        Input(nFileNum, fE)
        Input(nFileNum, f0)
        FO.InsertString("板的截面尺寸为 b×h=")
        FO.InsertString(Format(fB, "###0") & "mm×")
        FO.InsertString(Format(fE, "###0") & "mm，截面有效高度 h")
        Call WriteDownNote("0")
        FO.InsertString("=" & Format(f0, "###0") & "mm。")
        FO.InsertLineString("")

        FO.InsertLineString("")
        ' Days per pour, printed alone and then doubled and tripled. With 7 the text lists 7, 14
        ' and 21 days.
        Input(nFileNum, nFc_Lay)
        FO.InsertString("按照楼板每" & Format(nFc_Lay, "###0") & "天浇筑一层，所以需要验算")
        FO.InsertString(Format(nFc_Lay, "###0") & "天、")
        FO.InsertString(Format(nFc_Lay * 2, "###0") & "天、")
        FO.InsertString(Format(nFc_Lay * 3, "###0") & "天...的")
        FO.InsertLineString("")
        FO.InsertString("承载能力是否满足荷载要求，其计算简图如下：")
        FO.InsertLineString("")
        FO.InsertLineString("")
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath + "BMP\CAL_SLAB.BMP", 100, 100)

        Call SetDefault()
        ' Floor count. Zero or a negative value runs the loop zero times, so no floor records are
        ' read.
        Input(nFileNum, nTp_Floors)
        ' Headings number from 2 because the description is part 1, and floor i is checked at
        ' i×nFc_Lay days, e.g. floor 3 at 21 days for 7.
        For i = 1 To nTp_Floors
            Call SetBlackBold()
            FO.InsertString(Format(i + 1, "###0") & ".计算楼板混凝土")
            FO.InsertString(Format(i * nFc_Lay, "###0") & "天的强度是否满足承载力要求")
            FO.InsertLineString("")
            Call SetDefault()
            FO.InsertLineString("")
            ' Long side, a factor and the short side, printed as long side × factor = short side.
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            Input(nFileNum, f0)
            FO.InsertString("楼板计算长边" & Format(fB, "###0.00") & "m，")
            FO.InsertString("短边" & Format(fB, "###0.00"))
            FO.InsertString("×" & Format(fE, "###0.00"))
            FO.InsertString("=" & Format(f0, "###0.00") & "m，")
            FO.InsertLineString("")
            ' Two scaffold counts, printed with "#0" as rows × rows.
            Input(nFileNum, nJsb_FsE)
            Input(nFileNum, nXiuZhen)
            FO.InsertString("楼板计算范围内摆放" & Format(nJsb_FsE, "#0"))
            FO.InsertString("×" & Format(nXiuZhen, "#0") & "排脚手架，")
            FO.InsertString("将其荷载转换为计算宽度内均布荷载。")
            FO.InsertLineString("")
            FO.InsertString("第" & Format(i + 1, "###0") & "层楼板所需承受的荷载为")
            FO.InsertLineString("")
            ' The first load line prints 1×γG×(a + b×c). f1, read fourth, is used only for the
            ' extra line on floors after the first.
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            Input(nFileNum, f0)
            Input(nFileNum, f1)
            Call WriteSpace(12)
            FO.InsertString("q=" & Format(1, "###0") & "×")
            FO.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
            FO.InsertString(Format(fB, "###0.00") & "+")
            FO.InsertString(Format(fE, "###0.00") & "×")
            FO.InsertString(Format(f0, "###0.00") & ")+")

            FO.InsertLineString("")
            ' Only from the second floor on, an (i−1) term reuses the same first two values with
            ' f1, so floor 1 prints one fewer line.
            If i > 1 Then
                Call WriteSpace(12)
                FO.InsertString("  " & Format(i - 1, "###0") & "×")
                FO.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
                FO.InsertString(Format(fB, "###0.00") & "+")
                FO.InsertString(Format(fE, "###0.00") & "×")
                FO.InsertString(Format(f1, "###0.00") & ")+")
                FO.InsertLineString("")
            End If
            ' Scaffold load term: i×γG×(a × rows × rows / b / c), three reads.
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            Input(nFileNum, f0)
            Call WriteSpace(12)
            FO.InsertString("  " & Format(i, "###0") & "×")
            FO.InsertString(Format(gfDeadL_XiShu, "###0.00") & "×(")
            FO.InsertString(Format(fB, "###0.00") & "×")
            FO.InsertString(Format(nJsb_FsE, "###0") & "×")
            FO.InsertString(Format(nXiuZhen, "###0") & "/")
            FO.InsertString(Format(fE, "###0.00") & "/")
            FO.InsertString(Format(f0, "###0.00") & ")+")

            FO.InsertLineString("")
            ' Live term γQ×value = result. The first of the three values is read but not printed.
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            Input(nFileNum, f2)
            Call WriteSpace(12)
            FO.InsertString("  ")
            FO.InsertString(Format(gfLiveL_XiShu, "###0.00") & "×")
            FO.InsertString(Format(fE, "###0.00") & " = ")
            FO.InsertString(Format(f2, "###0.00") & "kN/m")
            Call WriteUpNote("2")
            FO.InsertString("")
            FO.InsertLineString("")

            ' Strip width. The product width × load is computed here, e.g. 1.00×12.00 = 12.00
            ' kN/m.
            Input(nFileNum, fB)
            FO.InsertString("计算单元板带所承受均布荷载q=")
            FO.InsertString(Format(fB, "###0.00") & "×")
            FO.InsertString(Format(f2, "###0.00") & "=")
            FO.InsertString(Format(f2 * fB, "###0.00") & "kN/m")
            FO.InsertLineString("")

            ' A value below 0.5 selects the one-way slab, and any other value the two-way slab.
            ' The two branches read different counts.
            Input(nFileNum, f0)
            If f0 < 0.5 Then
                FO.InsertString("板带所需承担的最大弯矩按照两边固接单向板计算")
                FO.InsertLineString("")
                ' One-way: q, l and M. For example 12.00×4.00²/12 = 16.00 kN·m.
                Input(nFileNum, fB)
                Input(nFileNum, fE)
                Input(nFileNum, f2)
                Call WriteSpace(12)
                FO.InsertString("M")
                Call WriteDownNote("max")
                FO.InsertString("=ql")
                Call WriteUpNote("2")
                FO.InsertString("/12=" & Format(fB, "###0.00") & "×")
                FO.InsertString(Format(fE, "###0.00"))
                Call WriteUpNote("2")
                FO.InsertString("/12=" & Format(f2, "###0.00") & "kN.m")
                FO.InsertLineString("")
            Else
                FO.InsertString("板带所需承担的最大弯矩按照四边固接双向板计算")
                FO.InsertLineString("")

                ' Two-way: a coefficient with four decimals, q, l and M. For example
                ' 0.0513×12.00×4.00² = 9.85 kN·m.
                Input(nFileNum, fB)
                Input(nFileNum, fE)
                Input(nFileNum, f0)
                Input(nFileNum, f2)
                Call WriteSpace(12)
                FO.InsertString("M")
                Call WriteDownNote("max")
                FO.InsertString("=" & Format(fB, "###0.0000") & "×ql")
                Call WriteUpNote("2")
                FO.InsertString("=" & Format(fB, "###0.0000") & "×")
                FO.InsertString(Format(fE, "###0.00") & "×")
                FO.InsertString(Format(f0, "###0.00"))
                Call WriteUpNote("2")
                FO.InsertString("=" & Format(f2, "###0.00") & "kN.m")
                FO.InsertLineString("")
            End If
            FO.InsertLineString("")
            ' The first value is read but not printed. The second is the strength percentage
            ' reached by that day.
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            Call WriteSpace(12)
            FO.InsertString("按照混凝土的强度换算")
            FO.InsertLineString("")

            FO.InsertString("得到" & Format(i * nFc_Lay, "###0"))
            FO.InsertString("天后混凝土强度达到")
            FO.InsertString(Format(fE, "###0.00") & "%，C")
            ' Original concrete grade, then the equivalent grade, both printed after a C.
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            FO.InsertString(Format(fB, "###0.0") & "混凝土强度近似等效为C")
            FO.InsertString(Format(fE, "###0.0") & "。")

            FO.InsertLineString("")
            ' f_c of the equivalent grade, in N/mm².
            Input(nFileNum, fB)
            FO.InsertString("混凝土轴心抗压强度设计值为f")
            Call WriteDownNote("c")
            FO.InsertString("=" & Format(fB, "###0.00") & "N/mm")
            Call WriteUpNote("2")
            FO.InsertLineString("")
            FO.InsertLineString("")
            FO.InsertString("则可以得到矩形截面相对受压区高度：")
            FO.InsertLineString("")
            Call WriteSpace(12)
            Call PowerBmp.InsertLaDing(strPath, 10)
            FO.InsertString("= A")
            Call WriteDownNote("s")
            FO.InsertString("f")
            Call WriteDownNote("y")
            FO.InsertString("/bh")
            Call WriteDownNote("0")
            FO.InsertString("f")
            Call WriteDownNote("c")
            FO.InsertString(" = ")
            ' ξ = A_s·f_y/(b·h0·f_c): two reads for the numerator, then b, h0, f_c and ξ. For
            ' example 393×300/(1000×100×9.6) = 0.12.
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            FO.InsertString(Format(fB, "###0.00") & "×")
            FO.InsertString(Format(fE, "###0.00") & "/(")
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            Input(nFileNum, f0)
            Input(nFileNum, f2)
            FO.InsertString(Format(fB, "###0.00") & "×")
            FO.InsertString(Format(fE, "###0.00") & "×")
            FO.InsertString(Format(f0, "###0.00") & ")=")
            FO.InsertString(Format(f2, "###0.00"))
            FO.InsertLineString("")
            FO.InsertLineString("")
            ' α_s is read and printed with three decimals. The formula line in between is text
            ' only.
            Input(nFileNum, fB)
            WriteZWL_U_D("根据公式　α&s&=ξ(1-0.5ξ)可求得钢筋混凝土受弯构件正截面抗弯能力计算系数为：", True, False)
            FO.InsertLineString("")
            Call WriteSpace(12)
            FO.InsertString("")
            Call PowerBmp.InsertLaDing(strPath, 1)
            Call WriteDownNote("s")
            FO.InsertString("=" & Format(fB, "###0.000"))
            FO.InsertLineString("")
            ' α_s, b and h0 for M_i, then f_c and M_i. For example 0.115×1000×100²×9.6×10⁻⁶ =
            ' 11.04 kN·m.
            Input(nFileNum, fB)
            Input(nFileNum, fE)
            Input(nFileNum, f0)
            FO.InsertLineString("")
            FO.InsertString("此层楼板所能承受的最大弯矩为：")
            FO.InsertLineString("")
            Call WriteSpace(12)
            FO.InsertString("M")
            Call WriteDownNote(Format(i, "###0"))
            FO.InsertString("=")

            Call PowerBmp.InsertLaDing(strPath, 1)
            Call WriteDownNote("s")
            FO.InsertString("bh")
            Call WriteDownNote("0")
            Call WriteUpNote("2")
            FO.InsertString("f")
            Call WriteDownNote("c")
            FO.InsertString(" = " & Format(fB, "###0.000") & "×")
            FO.InsertString(Format(fE, "###0.000") & "×")
            FO.InsertString(Format(f0, "###0.000"))
            Call WriteUpNote("2")
            Input(nFileNum, fB)
            Input(nFileNum, f2)
            FO.InsertString("×" & Format(fB, "###0.0") & "×10")
            Call WriteUpNote("-6")
            FO.InsertString("=" & Format(f2, "###0.0") & "kN.m")
            FO.InsertLineString("")
            FO.InsertLineString("")
            FO.InsertString("结论：由于")
            Call PowerBmp.InsertLaDing(strPath, 9)
            FO.InsertString("M")
            Call WriteDownNote("i")
            FO.InsertString(" = ")
            ' The inner loop reads i moment values for floor i, so floor 3 reads three. The record
            ' grows with the floor number.
            For flQ = 1 To i
                Input(nFileNum, fB)
                If flQ <> 1 Then FO.InsertString("+")

                FO.InsertString(Format(fB, "###0.00"))
            Next flQ
            ' Sum of the listed moments, then M_max and the flag.
            Input(nFileNum, f2)
            FO.InsertString("=" & Format(f2, "###0.00"))
            Input(nFileNum, fB)
            Input(nFileNum, nTs_Stable)
            ' The comparison sign comes from the flag, not from comparing the sum with M_max. 0
            ' prints < and keeps the supports; any other value prints > and allows their removal.
            If nTs_Stable = 0 Then
                FO.InsertString(" < M")
                Call WriteDownNote("max")
                FO.InsertString("=" & Format(fB, "###0.00"))
                FO.InsertLineString("")
                FO.InsertString("所以第" & Format(i * nFc_Lay, "###0"))
                FO.InsertString("天以后的楼板楼板强度和不足以承受以上楼层传递下来的荷载。")
                FO.InsertLineString("")
                FO.InsertString("第" & Format(i + 1, "###0"))
                FO.InsertString("层以下的模板支撑必须保存。")
                FO.InsertLineString("")
            Else
                FO.InsertString(" > M")
                Call WriteDownNote("max")
                FO.InsertString("=" & Format(fB, "###0.00"))
                FO.InsertLineString("")
                FO.InsertString("所以第" & Format(i * nFc_Lay, "###0"))
                FO.InsertString("天以后的各层楼板强度和足以承受以上楼层传递下来的荷载。")
                FO.InsertLineString("")
                FO.InsertString("第" & Format(i + 1, "###0"))
                FO.InsertString("层以下的模板支撑可以拆除。")
                FO.InsertLineString("")
            End If
            FO.InsertLineString("")
        Next i
        FO.InsertLineString("")
        FO = Nothing

    End Sub

End Class
