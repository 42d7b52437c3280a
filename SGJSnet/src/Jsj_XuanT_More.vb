' Writes a structural calculation report for the main beam of a multi-row cantilevered steel tube
' scaffold into the shared rich text control, using values already computed and stored in a text
' data file. WriteJiSuanShu writes the title and then calls Write_Jing_Book, which opens
' CAL_XXXX.DAT in the work folder and hands the open file number to WriteBasicValue and then to
' each section writer in a fixed order. The file is read strictly in sequence, so the order of
' Input calls across all these methods must match the order in which the file was written. Pass or
' fail results arrive as flags in the file, and a failing check clears gblnOpt, which decides
' whether the closing success line is printed. Formula and diagram bitmaps come from the BMP
' folder under strPath through the shared PowerBmp instance.
Partial Public Class Jsj_XuanT_More:Inherits ClsBK
    ''' <summary>
    ''' Shared bitmap inserter used by CalBigPole2. WriteJiSuanShu releases it at the end, so all
    ''' report writing must finish before that point.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    Dim IndexLian As Integer
    Dim NumBigPole As Integer
    Dim ff1_strength As Single
    Dim ff2_strength As Single
    ''' <summary>
    ''' Pads the current line with iSpace single spaces, so bitmaps are indented by 16 and captions
    ''' by 24. A zero or negative count inserts nothing.
    ''' </summary>
    Private Sub WriteSpace(ByVal iSpace As Integer)
        If iSpace <= 0 Then
            Exit Sub
        End If

        Dim i As Integer

        For i = 1 To iSpace
            frmTestMyControl.MyRechTxt1.InsertString(" ")
        Next
    End Sub
    '=============================================================
    '总的输出有两个部分：标题和正文
    '=============================================================
    Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)


        ' The report is built by successive inserts into the same control, so the title has to be
        ' written before the body.
        Call JSS_Title()

        Call Write_Jing_Book(strPath, strWork)

        ' The success line is added only if gblnOpt is still set after the whole body; CalBigPole2
        ' clears it whenever the file reports a failed check.
        If gblnOpt Then
            Call WriteW("悬挑脚手架计算满足要求！", True, True, True)
        End If

        ' Releases the shared bitmap inserter. Any later bitmap insert would need a new InsertBmp
        ' instance first.
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
        Call WriteT1("多排悬挑钢管脚手架主梁计算书")

        ' The test-version title line is written in green, and SetDefault restores normal
        ' formatting for the text that follows.
        Call SetGreen_Color()
        Call WriteS_U_D(strTestVersionBookTitle, True)
        Call SetDefault()
    End Sub
    '****************************************
    '    输出计算书
    '****************************************
    Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim iTypeTiao As Integer '拉杆类型
        Dim iTypeZ As Integer '支杆类型
        Dim iLiangT As Integer '两排水平梁
        Dim MyRechTxt As MyRechTxt2

        Dim strFileName As String
        Dim str As String
        Dim iNum_XPGangPower As Integer
        Dim nFileNum As Integer


        ' The file name is appended directly to strWork, so strWork must already end with a path
        ' separator. For example, "work\" gives "work\CAL_XXXX.DAT".
        strFileName = strWork & "CAL_XXXX.DAT"

        '数据采用文本方式存储
        nFileNum = FreeFile()
        ' Opened for sequential input: each Input call below and in the helper methods takes the
        ' next stored value. A missing file makes FileOpen throw before any body text is written.
        FileOpen(nFileNum, strFileName, OpenMode.Input)

        MyRechTxt = frmTestMyControl.MyRechTxt1
        ' WriteBasicValue consumes the header values of the file, including its own copy of the
        ' tie and strut type flags. It has to run before the reads below.
        Call WriteBasicValue(nFileNum, strPath)

        '输入拉杆和顶杆类型
        Input(nFileNum, iTypeTiao)
        ' These two reads take a second pair of tie and strut type flags that follows the header.
        ' They drive the section headings here and are separate from the locals that
        ' WriteBasicValue reads.
        Input(nFileNum, iTypeZ)

        Call SetHead_2()
        Call MyRechTxt.InsertLineString("一、悬挑梁的受力计算")
        Call SetDefault()

        ' A non-zero iLiangT selects the tie and strut force, strength and anchorage sections
        ' further down. Zero goes straight to the anchorage calculation written by WriteSlabMaoB.
        Input(nFileNum, iLiangT)

        ' iNum_XPGangPower starts at 0 and is handed to WriteXuan22Lian. The value it holds after
        ' that call picks both the section numeral and which second section is written.
        Call WriteXuan22Lian(nFileNum, iNum_XPGangPower, strWork, strPath)

        If iNum_XPGangPower = 1 Then
            str = "九"
        Else
            str = "八"
        End If

        ' For a value of 0 or 1 the overall stability section follows. Any other value writes the
        ' tube deflection and coupler section instead, and each branch reads its own values from
        ' the file.
        If iNum_XPGangPower = 0 Or iNum_XPGangPower = 1 Then
            Call SetHead_2()
            Call MyRechTxt.InsertLineString("二、悬挑梁的整体稳定性计算")
            Call SetDefault()

            Call WriteTiaoStablity(nFileNum, strPath)
        Else
            Call SetHead_2()
            Call MyRechTxt.InsertLineString(str & "、悬挑水平钢管的挠度与扣件连接计算")
            Call SetDefault()

            Call WriteNaoDuGang(nFileNum, strPath)
        End If

        ' When yFuncTestAccount returns True, every later section is skipped. The file is still
        ' closed at the end because FileClose sits outside this If.
        If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then

            '******************************
            If iNum_XPGangPower = 1 Then
                str = "三"
            Else
                str = "三"
            End If


            ' The heading numerals are fixed ("三" here, then "四", then "五") whichever value
            ' iNum_XPGangPower has.
            If iLiangT <> 0 Then
                Call SetHead_2()
                ' When both type flags are 0, none of the three branches matches, so SetHead_2 and
                ' SetDefault run without writing a heading line.
                If iTypeTiao = 1 And iTypeZ = 1 Then
                    Call MyRechTxt.InsertLineString(str & "、拉杆与支杆的受力计算")
                ElseIf iTypeTiao = 0 And iTypeZ = 1 Then
                    Call MyRechTxt.InsertLineString(str & "、支杆的受力计算")
                ElseIf iTypeTiao = 1 And iTypeZ = 0 Then
                    Call MyRechTxt.InsertLineString(str & "、拉杆的受力计算")
                End If

                Call SetDefault()

                ' WriteGan22Lian, WriteSengGan and WriteSlabMaoA read the file in this order,
                ' which must match the layout of the data file.
                Call WriteGan22Lian(nFileNum, strPath)

                If iNum_XPGangPower = 1 Then
                    str = "四"
                Else
                    str = "四"
                End If

                Call SetHead_2()
                If iTypeTiao = 1 And iTypeZ = 1 Then
                    Call MyRechTxt.InsertLineString(str & "、拉杆与支杆的强度计算")
                ElseIf iTypeTiao = 0 And iTypeZ = 1 Then
                    Call MyRechTxt.InsertLineString(str & "、支杆的强度计算")
                ElseIf iTypeTiao = 1 And iTypeZ = 0 Then
                    Call MyRechTxt.InsertLineString(str & "、拉杆的强度计算")
                End If

                Call SetDefault()
                Call WriteSengGan(nFileNum, strPath)

                '*************************************
                If iNum_XPGangPower = 1 Then
                    str = "五"
                Else
                    str = "五"
                End If

                Call SetHead_2()
                Call MyRechTxt.InsertLineString(str & "、锚固段与楼板连接的计算")
                Call SetDefault()

                Call WriteSlabMaoA(nFileNum, strPath)
            Else
                Call SetHead_2()
                Call MyRechTxt.InsertLineString(str & "、锚固段与楼板连接的计算")
                Call SetDefault()

                ' With no second beam row, only the anchorage section is written, numbered "三",
                ' and it reads its values through WriteSlabMaoB.
                Call WriteSlabMaoB(nFileNum, strPath)
            End If

            MyRechTxt = Nothing
        End If

        ' The file closes on both the gated and the ungated path. It does not close if an Input
        ' call throws earlier.
        FileClose(nFileNum)


    End Sub
    '************************************
    '基本数值输入
    '*************************************
    Private Sub WriteBasicValue(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim str As String
        Dim MyRechTxt As MyRechTxt2
        Dim iTypeTiao As Integer
        Dim iTypeZ As Integer
        Dim a3 As Single
        Dim iLian As Integer
        Dim nXiaoNum As Integer

        str = ""
        ' The first stored value is read and never printed. Reading it keeps the position aligned
        ' with the values that follow.
        Input(nFileNum, str)

        '国范是
        nMark_GuiFan = 2

        ' nMark_GuiFan is set to 2 just above, so the dead and live load factors become 1.3 and
        ' 1.5. CalBigPole2 prints these shared factors in its load formula.
        If nMark_GuiFan = 2 Or nMark_GuiFan = 3 Then
            gfDeadL_XiShu = 1.3
            gfLiveL_XiShu = 1.5
        Else
            gfDeadL_XiShu = 1.2
            gfLiveL_XiShu = 1.4
        End If

        MyRechTxt = frmTestMyControl.MyRechTxt1

        Call SetHead_2()
        Call MyRechTxt.InsertLineString("依据规范:")
        Call SetDefault()
        Call MyRechTxt.InsertLineString("《建筑施工扣件式钢管脚手架安全技术规范》JGJ130-2011")
        Call MyRechTxt.InsertLineString("《建筑结构荷载规范》GB50009-2012")
        Call MyRechTxt.InsertLineString("《钢结构设计标准》GB50017-2017")
        Call MyRechTxt.InsertLineString("《混凝土结构设计规范》GB50010-2010")


        ' Each code name returned by yGuifan is written as a further line in the list of design
        ' standards.
        Call WriteZWL(yGuifan("GB55023"))
        Call WriteZWL(yGuifan("GB55006"))
        Call WriteZWL(yGuifan("GB55005"))

        Call SetHead_2()
        Call MyRechTxt.InsertLineString("计算参数:")
        Call SetDefault()

        ' str and a3 are reused for several successive values. Each one is printed right after it
        ' is read, so the printed order matches the file order.
        Call Input(nFileNum, str)
        Call MyRechTxt.InsertString("悬挑水平钢梁采用" & str & "，")
        Call Input(nFileNum, a3)
        ' "###0.00" always shows two decimals and at least one integer digit. For example, 0.5
        ' prints as "0.50" and 1.25 as "1.25".
        Call MyRechTxt.InsertString("建筑物外悬挑段长度" & Format(a3, "###0.00") & "米，")
        Call Input(nFileNum, a3)
        Call MyRechTxt.InsertString("建筑物内锚固段长度" & Format(a3, "###0.00") & "米。")
        Call MyRechTxt.InsertLineString("")

        Call Input(nFileNum, iLian)
        ' The connecting beam description and the maximum number of poles are read only when iLian
        ' is 1. For any other value the file must not contain those two values.
        If iLian = 1 Then
            Call Input(nFileNum, str)
            Call MyRechTxt.InsertString("悬挑水平钢梁上面的联梁采用" & str & "，")
            Call Input(nFileNum, nXiaoNum)
            Call MyRechTxt.InsertString("相邻悬挑钢梁之间的联梁上最多布置" & Format(nXiaoNum, "##0") & "根立杆。")
            Call MyRechTxt.InsertLineString("")
        End If

        '输入拉杆和顶杆类型
        Call Input(nFileNum, iTypeTiao)
        Call Input(nFileNum, iTypeZ)

        ' a3 and str are read whatever the types are, so they are always present in the file. They
        ' are printed only when a tie or a strut exists.
        Call Input(nFileNum, a3)
        Call Input(nFileNum, str)
        If iTypeTiao = 0 And iTypeZ = 0 Then
            Call MyRechTxt.InsertString("悬挑水平钢梁采用悬臂式结构，没有钢丝绳或支杆与建筑物拉结。")
            Call MyRechTxt.InsertLineString("")
        ElseIf iTypeTiao = 0 And iTypeZ <> 0 Then
            Call MyRechTxt.InsertString("悬挑水平钢梁采用支杆与建筑物拉结，")
            Call MyRechTxt.InsertString("最外面支点距离建筑物" & Format(a3, "##0.00") & "m，")
            Call MyRechTxt.InsertString("支杆采用" & str & "。")
            Call MyRechTxt.InsertLineString("")
        ElseIf iTypeTiao <> 0 And iTypeZ = 0 Then
            Call MyRechTxt.InsertString("悬挑水平钢梁采用拉杆与建筑物拉结，")
            Call MyRechTxt.InsertString("最外面支点距离建筑物" & Format(a3, "##0.00") & "m。")
            ' In the tie-only case, str is printed as a sentence of its own rather than as the
            ' strut section.
            Call MyRechTxt.InsertString(str & "。")
            Call MyRechTxt.InsertLineString("")
        Else
            Call MyRechTxt.InsertString("悬挑水平钢梁上面采用拉杆、下面采用支杆与建筑物拉结。")
            Call MyRechTxt.InsertLineString("")
            Call MyRechTxt.InsertString("最外面支点距离建筑物" & Format(a3, "##0.00") & "m，")
            Call MyRechTxt.InsertString("支杆采用" & str & "。")
            Call MyRechTxt.InsertLineString("")
        End If

        ' The #…# markers in this formula text are passed unchanged to WriteZWL_U_D, which handles
        ' them.
        Call WriteZWL_U_D("钢管惯性矩计算采用 I=π(D#4#-d#4#)/64，抵抗矩计算采用 W=π(D#4#-d#4#)/32D。")

        MyRechTxt = Nothing
    End Sub

    ''' <summary>
    ''' Writes the longitudinal bar check as three-span continuous beam text. Every value it reads
    ''' is already computed; it only formats the numbers around fixed formula text and bitmaps.
    ''' </summary>
    Private Sub CalBigPole2(ByVal nFileNum As Integer, ByVal strPath As String)
        Dim f3 As Single
        Dim f1 As Single
        Dim f2 As Single
        Dim f4 As Single
        Dim f5 As Single
        Dim str As String
        Dim MyRechTxt As MyRechTxt2
        Dim nLian As Integer
        Dim iMark As Integer

        str = ""
        Call Input(nFileNum, str)

        ' nLian 0 means the printed text says no transverse bar acts on the longitudinal bar. In
        ' that case the method returns after reading only str and nLian, so the file holds nothing
        ' more for this block.
        Call Input(nFileNum, nLian)

        MyRechTxt = frmTestMyControl.MyRechTxt1

        If nLian = 0 Then
            Call MyRechTxt.InsertString("大横杆按照三跨连续梁进行强度和挠度计算，")
            Call MyRechTxt.InsertString("但没有小横杆直接作用在大横杆的上面，无需计算。")
            Call MyRechTxt.InsertLineString("")
            Exit Sub
        End If

        '*********************************************
        Call MyRechTxt.InsertString("大横杆按照三跨连续梁进行强度和挠度计算，")
        Call MyRechTxt.InsertString("小横杆在大横杆的上面。")
        Call MyRechTxt.InsertLineString("")

        Call MyRechTxt.InsertString("用小横杆支座的最大反力计算值，")
        Call MyRechTxt.InsertString("在最不利荷载布置下计算大横杆的最大弯矩和变形。")
        Call MyRechTxt.InsertLineString("")
        Call MyRechTxt.InsertLineString("")

        '********************************************************************************
        '小横杆计算
        Call WriteT3("1.荷载值计算")

        ' The value after "=" is read from the file as f4, not worked out from f3 and f1 here.
        ' Changing the formula text does not change the result that is shown.
        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f4)

        Call MyRechTxt.InsertString("小横杆的自重标准值  ")
        Call MyRechTxt.InsertString("P")
        Call WriteDownNote("1")
        Call MyRechTxt.InsertString("=" & Format(f3, "###0.000") & "×")
        Call MyRechTxt.InsertString(Format(f1, "###0.000"))
        Call MyRechTxt.InsertString("=" & Format(f4, "###0.000") & "kN")
        Call MyRechTxt.InsertLineString("")


        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f2)
        Call Input(nFileNum, f4)

        Call MyRechTxt.InsertString("脚手板的荷载标准值  ")
        Call MyRechTxt.InsertString("P")
        Call WriteDownNote("2")
        Call MyRechTxt.InsertString("=" & Format(f3, "###0.000") & "×")
        Call MyRechTxt.InsertString(Format(f1, "###0.000") & "×")
        Call MyRechTxt.InsertString(Format(f2, "###0.000") & "/")
        ' The load is shown as shared among nLian+1 parts. For example, nLian = 2 prints "/3".
        Call MyRechTxt.InsertString(Format(nLian + 1, "###0") & "")
        Call MyRechTxt.InsertString("=" & Format(f4, "###0.000") & "kN")
        Call MyRechTxt.InsertLineString("")


        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f2)
        Call Input(nFileNum, f4)

        Call MyRechTxt.InsertString("      活荷载标准值  ")
        Call MyRechTxt.InsertString("Q")
        Call MyRechTxt.InsertString("=" & Format(f3, "###0.000") & "×")
        Call MyRechTxt.InsertString(Format(f1, "###0.000") & "×")
        Call MyRechTxt.InsertString(Format(f2, "###0.000") & "/")
        Call MyRechTxt.InsertString(Format(nLian + 1, "###0") & "")
        Call MyRechTxt.InsertString("=" & Format(f4, "###0.000") & "kN")
        Call MyRechTxt.InsertLineString("")


        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f2)
        Call Input(nFileNum, f4)

        Call MyRechTxt.InsertString("      荷载的计算值  ")

        Call MyRechTxt.InsertString("P")
        ' The dead load factor is applied to the first two terms and the live load factor to the
        ' third, and the sum is halved. With the factors set in WriteBasicValue this reads
        ' (1.30×a+1.30×b+1.50×c)/2.
        Call MyRechTxt.InsertString("=(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(f3, "###0.000") & "+")
        Call MyRechTxt.InsertString("" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(f1, "###0.000") & "+")
        Call MyRechTxt.InsertString("" & Format(gfLiveL_XiShu, "###0.00") & "×" & Format(f2, "###0.000"))
        Call MyRechTxt.InsertString(")/2=" & Format(f4, "###0.000") & "kN")
        Call MyRechTxt.InsertLineString("")

        Call WriteSpace(16)
        ' The diagram bitmap depends on nLian: 1 gives CAL_7_A, 2 gives CAL_2_A and 3 gives
        ' CAL_2_B. Any other non-zero value inserts no diagram, but the caption is still written.
        If nLian = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_A.BMP")
        ElseIf nLian = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_A.BMP")
        ElseIf nLian = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_B.BMP")
        End If
        Call SetDefault()

        Call WriteSpace(24)
        Call MyRechTxt.InsertString("大横杆计算简图")
        Call MyRechTxt.InsertLineString("")

        '***********************************************************************
        '      大横杆的强度计算
        '***********************************************************************

        Call WriteT3("2.抗弯强度计算")
        Call MyRechTxt.InsertString("最大弯矩考虑为大横杆自重均布荷载与荷载的计算值最不利分配的弯矩和")
        Call MyRechTxt.InsertLineString("")

        '1
        Call MyRechTxt.InsertString("均布荷载最大弯矩计算公式如下:")
        Call MyRechTxt.InsertLineString("")

        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_1.BMP")
        Call SetDefault()

        '2
        Call MyRechTxt.InsertString("集中荷载最大弯矩计算公式如下:")
        Call MyRechTxt.InsertLineString("")
        Call WriteSpace(16)
        If nLian = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_5.BMP")
        ElseIf nLian = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_5.BMP")
        ElseIf nLian = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_7.BMP")
        End If
        Call SetDefault()

        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f2)
        Call Input(nFileNum, f4)
        ' The bending moment text is 0.08 times the factored self-weight times the span squared,
        ' plus a point-load coefficient. That coefficient is 0.175, 0.267 or 0.417 for nLian 1, 2
        ' or 3, and for other values the term is left out of the text.
        Call MyRechTxt.InsertString("M=0.08×(" & Format(gfDeadL_XiShu, "###0.00") & "×" & Format(f3, "###0.000") & ")×")
        Call MyRechTxt.InsertString(Format(f1, "###0.000"))
        Call WriteUpNote("2")
        If nLian = 1 Then
            Call MyRechTxt.InsertString("+0.175×" & Format(f2, "###0.000") & "×")
        ElseIf nLian = 2 Then
            Call MyRechTxt.InsertString("+0.267×" & Format(f2, "###0.000") & "×")
        ElseIf nLian = 3 Then
            Call MyRechTxt.InsertString("+0.417×" & Format(f2, "###0.000") & "×")
        End If
        Call MyRechTxt.InsertString(Format(f1, "###0.000"))
        Call MyRechTxt.InsertString("=" & Format(f4, "###0.000") & "kN.m")
        Call MyRechTxt.InsertLineString("")

        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f4)
        ' The text reads M×10 with note 6 divided by W. The 10 to the 6th converts kN.m to N.mm,
        ' so the result is in N/mm² to match the strength limit.
        Call PowerBmp.InsertLaDing(strPath, 6)
        Call MyRechTxt.InsertString("=" & Format(f3, "###0.000") & "×10")
        Call WriteUpNote("6")
        Call MyRechTxt.InsertString("/" & Format(f1, "###0.0") & "")
        Call MyRechTxt.InsertString("=" & Format(f4, "###0.000") & "N/mm")
        Call WriteUpNote("2")
        Call MyRechTxt.InsertLineString("")

        ' The pass or fail decision is a flag in the file: 1 means pass, and any other value
        ' prints the failure message and clears gblnOpt.
        Call Input(nFileNum, iMark)

        If iMark = 1 Then
            Call WriteW("大横杆的计算强度小于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,满足要求!", True, True)
        Else
            Call WriteW("大横杆的计算强度大于" & Format(fSteelT_Strength, "###0.0") & "N/mm#2#,不满足要求。建议调整纵向间距！", False, True, True)
            gblnOpt = False
        End If
        Call MyRechTxt.InsertLineString("")
        Call SetDefault()

        '***************************************************
        'III、大横杆的挠度计算
        '***************************************************

        Call WriteT3("3.挠度计算")

        Call MyRechTxt.InsertLineString("")
        Call MyRechTxt.InsertString("最大挠度考虑为大横杆自重均布荷载与荷载的计算值最不利分配的挠度和")
        Call MyRechTxt.InsertLineString("")


        '1
        Call MyRechTxt.InsertString("均布荷载最大挠度计算公式如下:")
        Call MyRechTxt.InsertLineString("")
        Call WriteSpace(16)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_4_2.BMP")
        Call SetDefault()

        '2
        Call MyRechTxt.InsertString("集中荷载最大挠度计算公式如下:")
        Call MyRechTxt.InsertLineString("")
        Call WriteSpace(16)
        If nLian = 1 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_7_6.BMP")
        ElseIf nLian = 2 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_6.BMP")
        ElseIf nLian = 3 Then
            Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\CAL_2_8.BMP")
        End If
        Call SetDefault()

        ' Five values are read here, but only f3, f1, f2, f4 and f5 appear in the self-weight
        ' deflection formula 0.677qL⁴/(100EI).
        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f2)
        Call Input(nFileNum, f4)
        Call Input(nFileNum, f5)
        Call MyRechTxt.InsertString("大横杆自重均布荷载引起的最大挠度")
        Call MyRechTxt.InsertLineString("")
        Call MyRechTxt.InsertString("V")
        Call WriteDownNote("1")
        Call MyRechTxt.InsertString("=0.677×" & Format(f3, "###0.000") & "×")
        Call MyRechTxt.InsertString(Format(f1, "###0.00"))
        Call WriteUpNote("4")
        Call MyRechTxt.InsertString("/(100×" & Format(f2, "###0.000") & "×10")
        Call WriteUpNote("5")
        Call MyRechTxt.InsertString("×" & Format(f4, "###0.000") & ")")
        Call MyRechTxt.InsertString("=" & Format(f5, "###0.00") & "mm")
        Call MyRechTxt.InsertLineString("")

        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f2)
        Call Input(nFileNum, f5)
        Call MyRechTxt.InsertString("集中荷载标准值")
        Call MyRechTxt.InsertString("P")
        Call MyRechTxt.InsertString("=" & Format(f3, "###0.000") & "+")
        Call MyRechTxt.InsertString(Format(f1, "###0.000") & "+")
        Call MyRechTxt.InsertString(Format(f2, "###0.000"))
        Call MyRechTxt.InsertString("=" & Format(f5, "###0.000") & "kN")
        Call MyRechTxt.InsertLineString("")

        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f2)
        Call Input(nFileNum, f4)
        Call Input(nFileNum, f5)
        Call MyRechTxt.InsertString("集中荷载标准值最不利分配引起的最大挠度")
        Call MyRechTxt.InsertLineString("")
        Call MyRechTxt.InsertString("V")
        Call WriteDownNote("2")
        ' The point-load deflection coefficient is 1.146, 1.883 or 3.029 for nLian 1, 2 or 3,
        ' paired with the bitmaps chosen above.
        If nLian = 1 Then
            Call MyRechTxt.InsertString("=1.146×" & Format(f3, "###0.000") & "×")
        ElseIf nLian = 2 Then
            Call MyRechTxt.InsertString("=1.883×" & Format(f3, "###0.000") & "×")
        ElseIf nLian = 3 Then
            Call MyRechTxt.InsertString("=3.029×" & Format(f3, "###0.000") & "×")
        End If
        Call MyRechTxt.InsertString(Format(f1, "###0.00"))
        Call WriteUpNote("3")
        Call MyRechTxt.InsertString("/(100×" & Format(f2, "###0.000") & "×10")
        Call WriteUpNote("5")
        Call MyRechTxt.InsertString("×" & Format(f4, "###0.000") & ")")
        Call MyRechTxt.InsertString("=" & Format(f5, "###0.00") & "mm")
        Call MyRechTxt.InsertLineString("")


        ' Of the three values read, only f5, the summed deflection, is printed. The other two are
        ' read to keep the file position aligned.
        Call Input(nFileNum, f3)
        Call Input(nFileNum, f1)
        Call Input(nFileNum, f5)
        Call MyRechTxt.InsertString("最大挠度和")
        Call MyRechTxt.InsertLineString("")
        Call MyRechTxt.InsertString("V=V")
        Call WriteDownNote("1")
        Call MyRechTxt.InsertString("+V")
        Call WriteDownNote("2")
        Call MyRechTxt.InsertString("=" & Format(f5, "###0.000") & "mm")
        Call MyRechTxt.InsertLineString("")

        ' f3 is the span that appears in the limit message as span/150 and 10 mm. The pass or fail
        ' decision again comes from the stored iMark flag.
        Call Input(nFileNum, f3)
        Call Input(nFileNum, iMark)

        If iMark = 1 Then
            Call WriteW("大横杆的最大挠度小于" & Format(f3, "###0.0") & "/150与10mm,满足要求!", True, True)
        Else
            ' A deflection failure clears gblnOpt, just as a strength failure does, so the report
            ' ends without the success line.
            Call WriteW("大横杆的最大挠度大于" & Format(f3, "###0.0") & "/150与10mm,不满足要求。建议调整纵向间距！", False, True, True)
            gblnOpt = False
        End If

        Call MyRechTxt.InsertLineString("")

        Call SetDefault()

        MyRechTxt = Nothing
    End Sub


End Class
