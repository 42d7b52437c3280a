Partial Public Class Jsj_SMB_High
    Inherits ClsBK

    ''' <summary>
    ''' Writes the code list and the calculation parameters of the report, reading values from a
    ''' sequential file that is already open. Each Input call takes the next field in the order the
    ''' file was written. So each branch must read exactly the fields the writer stored for that
    ''' case. A missing or extra read shifts every later value, up to the pipe type read at the end.
    ''' </summary>
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        '写计算参数

        Dim flt1 As Single
        ' flt1 to flt8 are scratch slots that every group of reads below reuses. A value in one of
        ' them is valid only until the next block reads into the same variable, so each print has
        ' to come before the next Input into that slot.
        Dim flt2 As Single
        Dim flt3 As Single
        Dim flt4 As Single
        Dim flt5 As Single
        Dim flt6 As Single
        Dim flt7 As Single
        Dim flt8 As Single
        ' fltH is set only in the beam branch. There it holds the section depth, which is printed
        ' right after the width.
        Dim fltH As Single
        ' fltLen is reused several times. In the slab branch it takes the three spacings. In the
        ' beam branch it takes the section width, then the two spacings, and last the concentrated
        ' force result. Each value is printed before the next read replaces it.
        Dim fltLen As Single
        Dim fltHeight As Single
        Dim nJianJu As Integer
        ' nTmp is reused by several blocks: the foundation flag, the beam's slab-side flag, the
        ' concentrated force flag and, last of all, the pipe type index.
        Dim nTmp As Integer '用于读取文件中的数据,一定为整型
        ' nCount is read only in the beam branch. It is the number printed in the added supports
        ' sentence.
        Dim nCount As Integer
        Dim nRecNo As Integer
        ' nType means different things in the two branches. In the slab branch it picks the joist
        ' text, the extra text field and the diagram. In the beam branch it decides the count
        ' sentence, whether inner joist fields exist and whether the extra beam field is read.
        Dim nType As Integer
        Dim stmp As String = ""
        ' Consumes the leading field so that the dead and live load factors land in the right
        ' variables.
        Input(nFileNum, stmp)
        ' nNeiMuLiang is the joist kind read in the slab branch. Only the value 100 adds the
        ' strength sentence.
        Dim nNeiMuLiang As Integer
        Dim strTemp0 As String
        ' nNeiMuLiang2 and strType are the beam-branch counterparts of the joist kind and name.
        ' They are read only when the beam nType is not 5.
        Dim nNeiMuLiang2 As Integer
        Dim strType As String

        Dim myRechTxt1 As MyRechTxt2
        ' Every later write goes through this reference, so the report text appears in the order
        ' of the calls in this method. Moving a write also moves its text in the report.
        myRechTxt1 = frmTestMyControl.MyRechTxt1
        ' This blank line separates the new section from whatever the control already holds.
        myRechTxt1.InsertLineString("", False)

        ' These three fields are stored in members rather than locals. fDeadL_XiShu is used again
        ' in the concentrated force line of the beam branch.
        Input(nFileNum, fDeadL_XiShu)
        ' The live load factor must be the very next field after the dead load factor. Both are
        ' Single, so a swapped order in the file would swap the two factors with no error.
        Input(nFileNum, fLiveL_XiShu)

        ' The steel strength is kept until the parameters heading and printed there with one
        ' decimal, so 205 prints as "205.0".
        Input(nFileNum, fSteelT_Strength)

        ' Makes the factors just read available through the global fields as well.
        gfDeadL_XiShu = fDeadL_XiShu
        gfLiveL_XiShu = fLiveL_XiShu

        ' This block only writes text and reads nothing, so it can change without touching file
        ' alignment. A code outside 0 to 9 prints no code list at all.
        If nMark_GuiFan = 0 Then
            ' Each branch brackets its heading line between SetHead_2 and SetDefault. Only the
            ' heading line is written under the formatting SetHead_2 sets; the titles that follow
            ' use the default.
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            ' Only this title goes through WriteZWL with True as its second argument. The other
            ' titles are written as plain lines.
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 1 Then
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            myRechTxt1.InsertLineString("上海市工程建设规范《钢管扣件式模板垂直支撑系统安全技术规程》(DG/TJ08-16-2011)。", False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 2 Then '浙江
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            myRechTxt1.InsertLineString("浙江省工程建设标准《建筑施工扣件式钢管模板支架技术规程》DB33/1035-2018", False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("特别说明：浙江省标不符合最新国标的部分暂按国标编制。", False)
        ElseIf nMark_GuiFan = 3 Then
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 4 Then
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《建筑施工碗扣式钢管脚手架安全技术规范》JGJ166-2008", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 5 Then '合肥2018
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 6 Then
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《建筑施工临时支撑结构技术规范》JGJ 300-2013", False)
            myRechTxt1.InsertLineString("《混凝土结构工程施工规范》GB 50666-2011", False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 7 Then
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        ElseIf nMark_GuiFan = 8 Then

            ' Code 8 is the only branch that lists GB50068-2018. The beam branch later cites that
            ' standard for its fixed factors.
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)

            ' yGuifan supplies these titles by key, unlike the literal strings in the other
            ' branches.
            WriteZWL(yGuifan("GB55023", False), True, False)
            WriteZWL(yGuifan("GB55006", False), True, False)
            WriteZWL(yGuifan("GB55005", False), True, False)
            myRechTxt1.InsertLineString("《建筑结构可靠性设计统一标准》GB50068-2018", False)
            myRechTxt1.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)

        ElseIf nMark_GuiFan = 9 Then '20220401
            ' Code 9 puts T/CECS699-2020 first. The beam branch later cites the same standard for
            ' its fixed factors of 1.3 and 1.5.
            SetHead_2(False)
            myRechTxt1.InsertLineString("依据规范:", False)
            SetDefault(False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术标准》T/CECS699-2020", False)
            WriteZWL("《施工脚手架通用规范》GB55023-2022", True, False)
            myRechTxt1.InsertLineString("《建筑施工脚手架安全技术统一标准》GB51210-2016", False)
            myRechTxt1.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ 130-2011", False)
            myRechTxt1.InsertLineString("《建筑施工模板安全技术规范》JGJ 162-2008", False)
            myRechTxt1.InsertLineString("《建筑结构荷载规范》GB50009-2012", False)
            myRechTxt1.InsertLineString("《钢结构设计标准》GB50017-2017", False)
            myRechTxt1.InsertLineString("《混凝土结构设计规范》GB50010-2010", False)
            myRechTxt1.InsertLineString("《建筑地基基础设计规范》GB50007-2011", False)
            myRechTxt1.InsertLineString("《建筑施工木脚手架安全技术规范》JGJ 164-2008", False)
        End If

        ' The parameters heading is written for every code, including values outside 0 to 9 that
        ' printed no list.
        SetHead_2(False)
        myRechTxt1.InsertLineString("计算参数:", False)
        SetDefault(False)

        ' flt2 here holds the strength reduction factor; later reads overwrite it.
        Input(nFileNum, flt2)

        ' The unit's exponent is written by a separate WriteUpNote call between two InsertString
        ' calls. The three calls must stay in this order so that the "2" lands directly after
        ' "N/mm".
        myRechTxt1.InsertString("钢管强度为" & Format(fSteelT_Strength, "###0.0") & " N/mm", False)
        WriteUpNote("2", False)
        ' This sentence continues the steel strength line before the line break. Two decimals are
        ' shown, so 0.95 prints as "0.95".
        myRechTxt1.InsertString("，钢管强度折减系数取" & Format(flt2, "###0.00") & "。", False)
        myRechTxt1.InsertLineString("", False)

        ' The height is read before the branch split, so both layouts expect it in the same
        ' position, right after the reduction factor.
        Input(nFileNum, fltHeight)


        myRechTxt1.InsertString("架体搭设高度为" & Format(fltHeight, "###0.00") & "m，", False)
        myRechTxt1.InsertLineString("", False)

        ' Types 1 and 2 share the slab-style layout. Any other value takes the beam branch, which
        ' reads a different sequence of fields.
        If nMark_SB = 1 Or nMark_SB = 2 Then
            ' nType is read ahead of the spacings. It later decides whether the inner joist text
            ' and the extra support line appear, and which diagram is inserted.
            Input(nFileNum, nType)
            ' One variable takes three successive spacings. Each one is printed before the next
            ' Input overwrites it, so the reads and prints must stay interleaved exactly like
            ' this.
            Input(nFileNum, fltLen)
            myRechTxt1.InsertString("立杆的纵距 b=" & Format(fltLen, "###0.00") & "m，", False)
            Input(nFileNum, fltLen)
            myRechTxt1.InsertString("立杆的横距 l=" & Format(fltLen, "###0.00") & "m，", False)
            Input(nFileNum, fltLen)
            myRechTxt1.InsertString("立杆的步距 h=" & Format(fltLen, "###0.00") & "m。", False)
            myRechTxt1.InsertLineString("", False)

            ' The slab type reads its panel values, then the inner joist fields, then the optional
            ' type-2 text and last the four loads.
            If nMark_SB = 1 Then '板模
                '设置面板参数
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                Input(nFileNum, flt4)
                myRechTxt1.InsertString("面板厚度" & Format(flt1, "###0.00") & "mm，剪切强度", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，抗弯强度" & Format(flt3, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，弹性模量" & Format(flt4, "###0.00") & "N/mm", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("。", False)
                myRechTxt1.InsertLineString("", False)
                '设置内顶托参数；

                strTemp0 = ""

                ' These six inner joist fields are read for every slab type, even nType = 1, which
                ' prints none of them. This keeps the file position the same across types.
                Input(nFileNum, nRecNo)

                Input(nFileNum, strTemp0)
                Input(nFileNum, nNeiMuLiang)
                Input(nFileNum, nJianJu)
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                ' Any nType other than 1 prints the joist line, including values outside 0 to 2.
                If Not (nType = 1) Then
                    ' nJianJu is an integer but formatted with two decimals, so 300 prints as
                    ' 300.00.
                    myRechTxt1.InsertLineString("内龙骨采用" & strTemp0 & "，间距" & Format(nJianJu, "###0.00") & "mm，", False)
                    ' The value 100 selects the timber strength sentence; other joist kinds print
                    ' only their name.
                    If nNeiMuLiang = 100 Then
                        ' The timber sentence ends its own line. The blank line after it is
                        ' written for every joist kind that reaches this block.
                        myRechTxt1.InsertString("木方剪切强度", False)
                        myRechTxt1.InsertString(Format(flt1, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        myRechTxt1.InsertString("，抗弯强度" & Format(flt2, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        myRechTxt1.InsertString("，弹性模量" & Format(flt3, "###0.00") & "N/mm", False)
                        WriteUpNote("2", False)
                        myRechTxt1.InsertString("。", False)
                        myRechTxt1.InsertLineString("", False)
                    End If
                    myRechTxt1.InsertLineString("", False)
                End If
                '设置板外托座参数；
                If nType = 2 Then  '吊模板工字钢
                    ' Only type 2 stores this text field. Reading it for any other type would
                    ' shift all following values by one, up to the pipe type.
                    Input(nFileNum, stmp)

                    myRechTxt1.InsertString(stmp & "。", False)
                    myRechTxt1.InsertLineString("", False)


                End If
                ' The four load values come in the same order for every slab type: formwork
                ' weight, concrete and steel weight, vibration load, construction load.
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                Input(nFileNum, flt4)

                ' The formwork weight carries exponent 2 and the concrete and steel weight
                ' exponent 3. The full stop and line break come before the variable loads.
                myRechTxt1.InsertString("模板自重" & Format(flt1, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，混凝土钢筋自重" & Format(flt2, "###0.00") & "kN/m", False)
                WriteUpNote("3", False)
                myRechTxt1.InsertLineString("。", False)

                ' With code 6 the vibration load is still read into flt3 but never printed.
                If nMark_GuiFan <> 6 Then
                    ' A vibration load of zero or less prints the not-considered sentence instead
                    ' of a number.
                    If flt3 > 0 Then
                        myRechTxt1.InsertString("振捣混凝土荷载标准值" & Format(flt3, "###0.00") & "kN/m", False)
                        WriteUpNote("2", False)
                    Else
                        myRechTxt1.InsertString("此计算不考虑振捣混凝土荷载", False)
                    End If
                    ' This comma joins the vibration part to the construction load sentence. With
                    ' code 6 there is no comma, and the construction load text starts right after
                    ' the previous full stop.
                    myRechTxt1.InsertString("，", False)
                End If

                ' Zero or a negative value prints that the load is not considered, instead of a
                ' number.
                If flt4 > 0 Then
                    myRechTxt1.InsertString("施工均布荷载标准值" & Format(flt4, "###0.00") & "kN/m", False)
                    WriteUpNote("2", False)
                Else
                    myRechTxt1.InsertString("此计算不考虑施工均布荷载", False)
                End If
                myRechTxt1.InsertLineString("。", False)

            ElseIf nMark_SB = 2 Then '满堂模
                ' The full-frame layout stores one field here, ahead of the loads. It is consumed
                ' to keep the position and is not printed.
                Input(nFileNum, fltLen)
                '荷载
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                Input(nFileNum, flt4)
                ' The railing weight has no WriteUpNote call, so it prints as plain kN/m, while
                ' the other three loads carry exponent 2.
                myRechTxt1.InsertString("脚手板自重" & Format(flt1, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，栏杆自重" & Format(flt2, "###0.00") & "kN/m", False)
                myRechTxt1.InsertString("，材料最大堆放荷载" & Format(flt3, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，施工活荷载" & Format(flt4, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("。", False)
                myRechTxt1.InsertLineString("", False)
            End If

            '设置地基承载力参数；
            Input(nFileNum, nTmp)
            Input(nFileNum, flt1)
            Input(nFileNum, flt2)
            Input(nFileNum, flt3)

            If nTmp = 1 Then
                ' The format "###0" rounds to a whole number, so 170.6 prints as "171". The area
                ' shows three decimals, so 0.25 prints as "0.250".
                myRechTxt1.InsertString("地基承载力特征值" & Format(flt1, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，基础底面扩展面积" & Format(flt2, "###0.000") & "m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，地基承载力调整系数" & Format(flt3, "###0.00") & "。", False)
                myRechTxt1.InsertLineString("", False)
            End If

            '设置扣件折减系数；
            Input(nFileNum, flt1)
            If nMark_SB = 1 Then
                myRechTxt1.InsertString("扣件计算折减系数取" & Format(flt1, "###0.00") & "。", False)
                myRechTxt1.InsertLineString("", False)
            End If


            '写第四部分(荷载计算)
            myRechTxt1.InsertLineString("", False)
            SetDefault(False)


            ' WriteSpace(32, False) comes before each picture insert in this method.
            WriteSpace(32, False)


            ' The diagram depends on both nType and the code. Code 2 has its own set, and code 4
            ' changes only the type 2 picture. A slab nType outside 0 to 2 inserts no diagram, but
            ' the caption is still written.
            If nMark_SB = 1 Then
                ' For example, nType 2 inserts SlabWK1 with code 4, SlabHgh6_ZJ with code 2 and
                ' SlabHgh6 with any other code.
                If nType = 0 Then
                    If nMark_GuiFan = 2 Then '浙江
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh1_ZJ.BMP", 100, 100, True, False)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh1.BMP", 100, 100, True, False)
                    End If

                ElseIf nType = 1 Then
                    If nMark_GuiFan = 2 Then '浙江
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh5_ZJ.BMP", 100, 100, True, False)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh5.BMP", 100, 100, True, False)
                    End If

                ElseIf nType = 2 Then
                    If nMark_GuiFan = 4 Then '碗扣
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabWK1.BMP", 100, 100, True, False)
                    ElseIf nMark_GuiFan = 2 Then '浙江
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh6_ZJ.BMP", 100, 100, True, False)
                    Else
                        PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHgh6.BMP", 100, 100, True, False)
                    End If

                End If
            Else '满堂模
                ' The full-frame layout uses one picture whatever nType and the code are.
                PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh3.BMP", 100, 100, True, False)
            End If
            SetDefault(False)
            If nMark_SB = 1 Then
                ' The caption depends only on nMark_SB, not on nType or the code.
                myRechTxt1.InsertString("                  图  楼板支撑架立面简图", False)
            Else
                myRechTxt1.InsertString("                  图  满堂架立面简图", False)
            End If
            myRechTxt1.InsertLineString("", False)

            SetDefault(False)
            myRechTxt1.InsertLineString("", False)
            SetDefault(False)
            WriteSpace(32, False)


            ' The second picture is the same file for both layouts; only its caption differs.
            PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SlabHigh2.BMP", 100, 100, True, False)
            SetDefault(False)
            If nMark_SB = 1 Then
                myRechTxt1.InsertString("                  图  楼板支撑架立杆稳定性荷载计算单元", False)
            Else
                myRechTxt1.InsertString("                  图  满堂架立杆稳定性荷载计算单元", False)
            End If
            myRechTxt1.InsertLineString("", False)
            SetDefault(False)
            ' The file holds combination values here only for code 3, for code 0 with slab
            ' supports and nMark_nTypeYG = 1, and for code 6 below. In every other slab case
            ' nothing is read here. The pipe type must then follow directly after the clamp
            ' factor.
            If nMark_GuiFan = 3 Or _
                (nMark_GuiFan = 0 And nMark_nTypeYG = 1 And nMark_SB = 1) Then '扣件只下 模板算法下面
                '计算载荷计算与极限状态
                '1、确定荷载组合分项系数及荷载组合；
                Input(nFileNum, flt1)
                ' The eight values are, in order, the five terms of the equations, the factor used
                ' in the permanent-load equation and the two totals. No branch computes any of
                ' them.
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                Input(nFileNum, flt4)
                Input(nFileNum, flt5)
                Input(nFileNum, flt6)
                Input(nFileNum, flt7)
                Input(nFileNum, flt8)
                ' Codes 0 and 3 share the values and equations and differ only in this
                ' introductory sentence.
                If nMark_GuiFan = 0 Then '扣件
                    myRechTxt1.InsertString("按照扣件新规范中规定并参照模板规范，确定荷载组合分项系数如下：", False)
                Else
                    myRechTxt1.InsertString("按照模板规范4.3.1条规定确定荷载组合分项系数如下：", False)
                End If

                myRechTxt1.InsertLineString("", False)
                ' The totals flt7 and flt8 come from the file and are not computed here, so the
                ' printed equation matches only if the stored values do. For example,
                ' 1.2×(1.00×0.30+5.00)+1.40×3.00 should come with 10.560 stored.
                myRechTxt1.InsertString("由可变荷载效应控制的组合S=", False)
                ' The leading 1.2 is literal text, not a value from the file. Each stored term is
                ' printed with two decimals.
                myRechTxt1.InsertString("1.2×(" & Format(flt1, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "+", False)
                myRechTxt1.InsertString(Format(flt3, "###0.00") & ")+", False)
                myRechTxt1.InsertString(Format(flt4, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt5, "###0.00") & "=", False)
                myRechTxt1.InsertString(Format(flt7, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                ' The permanent-load line reuses flt2, flt4 and flt5 but puts flt6 where flt1 was
                ' and leaves out flt3. The factors 1.35 and 0.7 are literal text.
                myRechTxt1.InsertString("由永久荷载效应控制的组合S=", False)
                myRechTxt1.InsertString("1.35×" & Format(flt6, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "+", False)
                myRechTxt1.InsertString("0.7×" & Format(flt4, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt5, "###0.00") & "=", False)
                myRechTxt1.InsertString(Format(flt8, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                ' A tie counts as permanent-load controlled. In that case the variable factor
                ' shown is 0.7 times flt4, e.g. 1.40 gives 0.98.
                If flt7 > flt8 Then
                    ' The variable factor printed here is flt4 itself, with no 0.7.
                    myRechTxt1.InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    myRechTxt1.InsertString("可变荷载分项系数取" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)
                Else

                    myRechTxt1.InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    myRechTxt1.InsertString("可变荷载分项系数取0.7×" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertString("=" & Format(0.7 * flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)

                End If

            ElseIf nMark_GuiFan = 6 Then
                ' Code 6 reads the same eight slots in the same order but prints a different pair
                ' of effects.
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                Input(nFileNum, flt4)
                Input(nFileNum, flt5)
                Input(nFileNum, flt6)
                Input(nFileNum, flt7)
                Input(nFileNum, flt8)
                myRechTxt1.InsertString("按照临时支撑结构规范规定确定荷载组合分项系数如下：", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("永久荷载效应S1=", False)
                ' S1 prints as 1.35×(flt1×flt2+flt3) = flt7, with the total taken from the file.
                myRechTxt1.InsertString("1.35×(" & Format(flt1, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "+", False)
                myRechTxt1.InsertString(Format(flt3, "###0.00") & ") = ", False)
                myRechTxt1.InsertString(Format(flt7, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("可变荷载效应S2=", False)
                ' S2 prints as flt4×flt5 = flt8. flt4 is printed as the variable factor in both
                ' outcomes below.
                myRechTxt1.InsertString(Format(flt4, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt5, "###0.00") & "=", False)
                myRechTxt1.InsertString(Format(flt8, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                ' Here flt7 is the permanent effect S1 and flt8 the variable effect S2, so the
                ' test reads the other way round from the 1.2/1.35 blocks. A larger flt7 means
                ' permanent load controls, and a tie falls to the variable-load text. flt6 is read
                ' but not printed here; the read still has to stay.
                If flt7 > flt8 Then
                    myRechTxt1.InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    myRechTxt1.InsertString("可变荷载分项系数取" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)
                Else

                    myRechTxt1.InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    myRechTxt1.InsertString("可变荷载分项系数取" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)

                End If

            End If
        Else
            '设置梁截面及立杆参数；
            Input(nFileNum, fltLen)
            Input(nFileNum, fltH)
            myRechTxt1.InsertString("梁截面 B×D=" & Format(fltLen, "###0") & "mm×", False)
            myRechTxt1.InsertString(Format(fltH, "###0") & "mm，", False)

            ' fltLen is reused for the span-direction spacing once the width has been printed.
            Input(nFileNum, fltLen)


            myRechTxt1.InsertString("立杆的纵距(跨度方向) l=" & Format(fltLen, "###0.00") & "m，", False)

            Input(nFileNum, fltLen)

            myRechTxt1.InsertString("立杆的步距 h=" & Format(fltLen, "###0.00") & "m，", False)
            myRechTxt1.InsertLineString("", False)

            ' The count comes before the type in the file, so nType is not yet known when nCount
            ' is read.
            Input(nFileNum, nCount)
            Input(nFileNum, nType)
            ' Types 5, 9 and any type above 9 print no count, though nCount has already been read.
            If nType <= 4 Or nType = 6 Or nType = 7 Or nType = 8 Then
                ' The format "#0" prints the count as a whole number, e.g. 2 as "2".
                myRechTxt1.InsertString("梁底增加" & Format(nCount, "#0") & "道承重立杆。", False)
                myRechTxt1.InsertLineString("", False)
            End If


            '设置面板参数；
            Input(nFileNum, flt1)
            Input(nFileNum, flt2)
            Input(nFileNum, flt3)
            Input(nFileNum, flt4)
            myRechTxt1.InsertString("面板厚度" & Format(flt1, "###0.00") & "mm，剪切强度", False)
            myRechTxt1.InsertString(Format(flt2, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            myRechTxt1.InsertString("，抗弯强度" & Format(flt3, "###0.00") & "N/mm", False)
            WriteUpNote("2", False)
            myRechTxt1.InsertString("，弹性模量" & Format(flt4, "###00.0") & "N/mm", False)
            WriteUpNote("2", False)
            myRechTxt1.InsertString("。", False)
            myRechTxt1.InsertLineString("", False)
            strType = ""
            '设置内顶托参数；
            If nType <> 5 Then
                Input(nFileNum, strType)
                Input(nFileNum, nNeiMuLiang2)
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                ' The joist name is printed for every type but 5. As in the slab layout, the
                ' strength sentence follows only for kind 100.
                myRechTxt1.InsertLineString("内龙骨采用" & strType & "。", False)
                If nNeiMuLiang2 = 100 Then '方木
                    myRechTxt1.InsertString("木方剪切强度", False)
                    myRechTxt1.InsertString(Format(flt1, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    myRechTxt1.InsertString("，抗弯强度" & Format(flt2, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    myRechTxt1.InsertString("，弹性模量" & Format(flt3, "###0.00") & "N/mm", False)
                    WriteUpNote("2", False)
                    myRechTxt1.InsertString("。", False)
                    myRechTxt1.InsertLineString("", False)
                End If
            End If
            '梁外侧龙骨
            Input(nFileNum, stmp)
            myRechTxt1.InsertString(stmp, False) '钢管
            myRechTxt1.InsertLineString("", False)

            ' Types 6 to 9 store one more field. It is consumed to keep the position, while the
            ' printed beam name comes from gstrTuoLiangType.
            If nType = 6 Or nType = 7 Or _
                    nType = 8 Or nType = 9 Then
                Input(nFileNum, stmp)
                myRechTxt1.InsertString("顶托梁采用" & gstrTuoLiangType & "。", False)
                myRechTxt1.InsertLineString("", False)
            End If

            '梁外托座
            stmp = LineInput(nFileNum)
            myRechTxt1.InsertString(stmp, False) '梁外托座
            myRechTxt1.InsertLineString("", False)


            ' These are the same four load slots in the same order as in the slab layout.
            Input(nFileNum, flt1)
            Input(nFileNum, flt2)
            Input(nFileNum, flt3)
            Input(nFileNum, flt4)

            myRechTxt1.InsertString("模板自重" & Format(flt1, "###0.00") & "kN/m", False)
            WriteUpNote("2", False)
            myRechTxt1.InsertString("，混凝土钢筋自重" & Format(flt2, "###0.00") & "kN/m", False)
            WriteUpNote("3", False)
            myRechTxt1.InsertLineString("。", False)
            ' Code 3 leaves out the construction load sentence.
            If nMark_GuiFan <> 3 Then
                ' The construction load sentence shows flt4 minus fDuifang, e.g. 3.00 - 1.00
                ' prints 2.00. A result of exactly zero still prints 0.00. Only a negative result
                ' prints that the load is not considered.
                If flt4 - fDuifang >= 0 Then
                    ' The #2# marker inside the string does the job that a separate
                    ' WriteUpNote("2") call does elsewhere.
                    WriteZW_U_D("施工均布荷载标准值" & Format(flt4 - fDuifang, "###0.00") & "kN/m#2#", False, False)
                Else
                    WriteZW_U_D("此计算不考虑施工均布荷载", False, False)
                End If
            End If
            ' For codes other than 3 and 6, this text starts with a comma so it follows the
            ' construction load. Code 3 skips the construction load, so its vibration sentence
            ' starts with no comma.
            If nMark_GuiFan <> 6 Then
                ' The same flt3 is labelled as vibration load for code 3 and as other variable
                ' load for the remaining codes except 6, which prints nothing.
                If nMark_GuiFan = 3 Then '广东
                    WriteZW_U_D("振捣混凝土荷载标准值" & Format(flt3, "###0.00") & "kN/m#2#", False, False)
                Else
                    WriteZW_U_D(",其他可变荷载标准值" & Format(flt3, "###0.00") & "kN/m#2#", False, False)
                End If
            End If

            ' The stacking load is added only when positive. With flt4 = 3.00 and fDuifang = 1.00,
            ' the text shows 2.00 for the construction load and 1.00 as a separate stacking load.
            If fDuifang > 0 Then
                myRechTxt1.InsertString("，堆放荷载标准值" & Format(fDuifang, "###0.00") & "kN/m", False)
                WriteUpNote("2", False)
            End If
            myRechTxt1.InsertLineString("。", False)

            '设置梁下地基参数；
            Input(nFileNum, nTmp)
            Input(nFileNum, flt1)
            Input(nFileNum, flt2)

            If nTmp = 1 Or nTmp = 2 Then
                If nTmp = 1 Then
                    WriteS_U_D("梁单侧的楼板厚度" & Format(flt1, "###0.00") & "m，梁单侧的楼板计算长度" & Format(flt2, "###0.00") & "m。", True, False)
                End If
                If nTmp = 2 Then
                    WriteS_U_D("梁两侧的楼板厚度" & Format(flt1, "###0.00") & "m，梁两侧的楼板计算长度" & Format(flt2, "###0.00") & "m。", True, False)
                End If
            End If


            '设置地基承载力参数；
            Input(nFileNum, nTmp)
            Input(nFileNum, flt1)
            Input(nFileNum, flt2)
            Input(nFileNum, flt3)

            If nTmp = 1 Then
                myRechTxt1.InsertString("地基承载力特征值" & Format(flt1, "###0") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，基础底面扩展面积" & Format(flt2, "###0.000") & "m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertString("，地基承载力调整系数" & Format(flt3, "###0.00") & "。", False)
                myRechTxt1.InsertLineString("", False)
            End If


            '设置扣件折减系数；

            Input(nFileNum, flt1)


            ' Unlike the slab layout, the beam layout prints the clamp factor for every type.
            myRechTxt1.InsertString("扣件计算折减系数取" & Format(flt1, "###0.00") & "。", False)
            myRechTxt1.InsertLineString("", False)


            ' The beam diagram is a file already present in the work folder. It is deleted right
            ' after insertion, so a later report cannot pick up a stale figure. If the file is
            ' absent, only the caption is written.
            If Dir(strWork & "CA_BEAM_H.WMF") <> "" Then
                WriteSpace(32, False)
                PowerBmp.Pow_InsertBmpFile(strWork & "CA_BEAM_H.WMF", 100, 100, True, False)
                Kill(strWork & "CA_BEAM_H.WMF")
            End If

            SetDefault(False)


            ' The caption is written whether or not the picture file was found.
            myRechTxt1.InsertString("图1  梁模板支撑架立面简图", False)
            myRechTxt1.InsertLineString("", False)

            SetDefault(False)


            ' Unlike the slab case, codes 0 and 3 here do not depend on nMark_nTypeYG. Codes 0, 3,
            ' 6 and 7 each read eight values. Codes 8 and 9 read none and print fixed factors of
            ' 1.3 and 1.5. Any other code reads and prints nothing.
            If nMark_GuiFan = 3 Or nMark_GuiFan = 0 Then '扣件

                ' These use the same eight-slot order as in the slab layout.
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                Input(nFileNum, flt4)
                Input(nFileNum, flt5)
                Input(nFileNum, flt6)

                Input(nFileNum, flt7)
                Input(nFileNum, flt8)
                myRechTxt1.InsertString("按照模板规范4.3.1条规定确定荷载组合分项系数如下：", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("由可变荷载效应控制的组合S=", False)
                myRechTxt1.InsertString("1.2×(" & Format(flt1, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "+", False)
                myRechTxt1.InsertString(Format(flt3, "###0.00") & ")+", False)
                myRechTxt1.InsertString(Format(flt4, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt5 + 0, "###0.00") & "=", False)
                myRechTxt1.InsertString(Format(flt7, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("由永久荷载效应控制的组合S=", False)
                myRechTxt1.InsertString("1.35×" & Format(flt6, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "+", False)
                myRechTxt1.InsertString("0.7×" & Format(flt4, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt5 + 0, "###0.00") & "=", False)
                myRechTxt1.InsertString(Format(flt8, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                ' As in the slab layout, a tie falls to the permanent-load text.
                If flt7 > flt8 Then
                    myRechTxt1.InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    myRechTxt1.InsertString("可变荷载分项系数取" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)
                Else

                    myRechTxt1.InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    myRechTxt1.InsertString("可变荷载分项系数取0.7×" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertString("=" & Format(0.7 * flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)

                End If


            ElseIf nMark_GuiFan = 6 Then


                ' Code 6 reads and prints exactly as in the slab layout.
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                Input(nFileNum, flt4)
                Input(nFileNum, flt5)
                Input(nFileNum, flt6)

                Input(nFileNum, flt7)
                Input(nFileNum, flt8)

                myRechTxt1.InsertString("按照临时支撑结构规范规定确定荷载组合分项系数如下：", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("永久荷载效应S1=", False)
                myRechTxt1.InsertString("1.35×(" & Format(flt1, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "+", False)
                myRechTxt1.InsertString(Format(flt3, "###0.00") & ") = ", False)
                myRechTxt1.InsertString(Format(flt7, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("可变荷载效应S2=", False)
                myRechTxt1.InsertString(Format(flt4, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt5, "###0.00") & "=", False)
                myRechTxt1.InsertString(Format(flt8, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                If flt7 > flt8 Then
                    myRechTxt1.InsertString("由于永久荷载效应控制的组合S最大，永久荷载分项系数取1.35，", False)
                    myRechTxt1.InsertString("可变荷载分项系数取" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)
                Else

                    myRechTxt1.InsertString("由于可变荷载效应控制的组合S最大，永久荷载分项系数取1.2，", False)
                    myRechTxt1.InsertString("可变荷载分项系数取" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)

                End If
            ElseIf nMark_GuiFan = 7 Then

                ' Code 7 uses the same equations as codes 0 and 3 under a GB51210 heading. Its
                ' decision text is split across two lines.
                Input(nFileNum, flt1)
                Input(nFileNum, flt2)
                Input(nFileNum, flt3)
                Input(nFileNum, flt4)
                Input(nFileNum, flt5)
                Input(nFileNum, flt6)
                Input(nFileNum, flt7)
                Input(nFileNum, flt8)
                myRechTxt1.InsertString("按照GB51210规范6.1.11条规定确定荷载组合分项系数如下：", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("由可变荷载效应控制的组合S=", False)
                myRechTxt1.InsertString("1.2×(" & Format(flt1, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "+", False)
                myRechTxt1.InsertString(Format(flt3, "###0.00") & ")+", False)
                myRechTxt1.InsertString(Format(flt4, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt5, "###0.00") & "=", False)
                myRechTxt1.InsertString(Format(flt7, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("由永久荷载效应控制的组合S=", False)
                myRechTxt1.InsertString("1.35×" & Format(flt6, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt2, "###0.00") & "+", False)
                myRechTxt1.InsertString("0.7×" & Format(flt4, "###0.00") & "×", False)
                myRechTxt1.InsertString(Format(flt5, "###0.00") & "=", False)
                myRechTxt1.InsertString(Format(flt8, "###0.000") & "kN/m", False)
                WriteUpNote("2", False)
                myRechTxt1.InsertLineString("", False)
                If flt7 > flt8 Then
                    myRechTxt1.InsertLineString("由于可变荷载效应控制的组合S最大，", False)
                    myRechTxt1.InsertString("永久荷载分项系数取1.2，可变荷载分项系数取" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)
                Else

                    myRechTxt1.InsertLineString("由于永久荷载效应控制的组合S最大，", False)
                    myRechTxt1.InsertString("永久荷载分项系数取1.35，可变荷载分项系数取0.7×" & Format(flt4, "###0.00"), False)
                    myRechTxt1.InsertString("=" & Format(0.7 * flt4, "###0.00"), False)
                    myRechTxt1.InsertLineString("", False)

                End If
            ElseIf nMark_GuiFan = 8 Then
                ' Codes 8 and 9 read nothing here, so in the file the concentrated force flag
                ' follows the clamp factor directly.
                myRechTxt1.InsertString("按照GB50068规范规定，荷载分项系数如下：", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("永久荷载分项系数取1.3，可变荷载分项系数取1.5", False)
                myRechTxt1.InsertLineString("", False)
            ElseIf nMark_GuiFan = 9 Then '20220401
                myRechTxt1.InsertString("按照T/CECS699-2020规范规定，荷载分项系数如下：", False)
                myRechTxt1.InsertLineString("", False)
                myRechTxt1.InsertString("永久荷载分项系数取1.3，可变荷载分项系数取1.5", False)
                myRechTxt1.InsertLineString("", False)


            End If


            ' These six values are always read, even when no concentrated force is printed.
            Input(nFileNum, nTmp)
            Input(nFileNum, flt1)
            Input(nFileNum, flt2)
            Input(nFileNum, flt3)
            Input(nFileNum, flt4)
            Input(nFileNum, fltLen)

            ' Flag values other than 1 and 2 print nothing, though all six values were consumed.
            If nTmp = 1 Or nTmp = 2 Then
                If nTmp = 1 Then
                    WriteS_U_D("计算中考虑梁单侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)

                End If
                If nTmp = 2 Then
                    WriteS_U_D("计算中考虑梁两侧部分楼板混凝土荷载以集中力方式向下传递。", True, False)
                End If
                ' The force is printed as an optional prefix (0.9 for code 3, n_fXishu for code
                ' 5), then the dead load factor and four stored values. The result fltLen comes
                ' from the file. For example, 1.20×0.120×25.000×0.500×0.900 should match a stored
                ' 1.620.
                myRechTxt1.InsertString("集中力大小为 F = ", False)
                ' Codes other than 3 and 5 print no prefix.
                If nMark_GuiFan = 3 Then
                    myRechTxt1.InsertString("0.9×", False)
                ElseIf nMark_GuiFan = 5 Then
                    myRechTxt1.InsertString(Format(n_fXishu, "###0.00") & "×", False)
                End If
                ' The dead load factor is shown with two decimals and the stored values with
                ' three, so 0.12 prints as "0.120".
                WriteS_U_D(Format(fDeadL_XiShu, "###0.00") & "×" & Format(flt1, "###0.000") & "×" & Format(flt2, "###0.000") & "×" & _
                         Format(flt3, "###0.000") & "×", False, False)

                WriteS_U_D(Format(flt4, "###0.000") & "=" & Format(fltLen, "###0.000") & "kN。", True, False)
            End If
        End If

        ' This blank line ends the last parameter line of either branch before the pipe type.
        myRechTxt1.InsertLineString("", False)

        ' The pipe type is the last field this method reads, whatever the branch. Indexes 0 to 19
        ' map to a size; any other value prints the label with no size.
        Input(nFileNum, nTmp)
        myRechTxt1.InsertString("采用的钢管类型为", False)
        ' InsertLaDing is called with strPath and 5 between the label and the size, so the size
        ' text follows whatever it inserts.
        PowerBmp.InsertLaDing(strPath, 5, False)


        ' Indexes 0 to 7 end with a full stop and 8 to 19 with a comma. For example, 7 prints
        ' "48.3×3.6。" and 8 prints "48×2.7，".
        If nTmp = 0 Then
            myRechTxt1.InsertString("48×3.5。", False)
        ElseIf nTmp = 1 Then
            myRechTxt1.InsertString("48×3.25。", False)
        ElseIf nTmp = 2 Then
            myRechTxt1.InsertString("48×3.2。", False)
        ElseIf nTmp = 3 Then
            myRechTxt1.InsertString("48×3.0。", False)
        ElseIf nTmp = 4 Then
            myRechTxt1.InsertString("51×3.0。", False)
        ElseIf nTmp = 5 Then
            myRechTxt1.InsertString("48×2.9。", False)
        ElseIf nTmp = 6 Then
            myRechTxt1.InsertString("48×2.8。", False)
        ElseIf nTmp = 7 Then
            myRechTxt1.InsertString("48.3×3.6。", False)
        ElseIf nTmp = 8 Then
            myRechTxt1.InsertString("48×2.7，", False)
        ElseIf nTmp = 9 Then
            myRechTxt1.InsertString("48×2.6，", False)
        ElseIf nTmp = 10 Then
            myRechTxt1.InsertString("48×2.5，", False)
        ElseIf nTmp = 11 Then
            myRechTxt1.InsertString("48.3×3.5，", False)
        ElseIf nTmp = 12 Then
            myRechTxt1.InsertString("48.3×3.25，", False)
        ElseIf nTmp = 13 Then
            myRechTxt1.InsertString("48.3×3.2，", False)
        ElseIf nTmp = 14 Then
            myRechTxt1.InsertString("48.3×3.0，", False)
        ElseIf nTmp = 15 Then
            myRechTxt1.InsertString("48.3×2.9，", False)
        ElseIf nTmp = 16 Then
            myRechTxt1.InsertString("48.3×2.8，", False)
        ElseIf nTmp = 17 Then
            myRechTxt1.InsertString("48.3×2.7，", False)
        ElseIf nTmp = 18 Then
            myRechTxt1.InsertString("48.3×2.6，", False)
        ElseIf nTmp = 19 Then
            myRechTxt1.InsertString("48.3×2.5，", False)

        End If



        ' This line break ends the pipe type line in every case, including an index outside 0 to
        ' 19.
        myRechTxt1.InsertLineString("", False)

        ' The #4# markers mark exponents here, just as #2# does in the load texts.
        WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。", True, False)
        ' Clears only the local reference; the control on the form keeps its content.
        myRechTxt1 = Nothing

    End Sub

End Class
