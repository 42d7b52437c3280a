' Reads computed results from a temporary text file in the data folder and writes them as labelled
' lines into the rich text control on frmTestMyControl, under a heading. The template code passed
' in selects one Select Case branch, and each branch calls Input a fixed number of times, so the
' order and count of fields in the file must match what that branch expects. The file number, file
' name and the read buffer strPara are class-level members shared with the rest of clsDJSGOutPut.
' The file is opened before the heading is written and closed at the end whether or not any branch
' ran.
Imports UniteText

Partial Public Class clsDJSGOutPut
    Inherits ClsBK

#Region "三、计算结果"
    '****************************************************************************
    'Procedure:     DJSG_Output
    'Description:   输出模板数据
    'Input:         参数如下：
    '                   strCurMbNm:  确定调用哪一个模松的代号
    '****************************************************************************
    Private Sub DJSG_Output(ByVal strCurMbNm As String)
        ' Holds the integer flags read in the npf branch; it is reused for three separate flags,
        ' each read just before it is tested.
        Dim intSsExistFlag As Integer

        ' strDataPath is joined directly to the file name, so it must already end with a path
        ' separator for the file to be found inside that folder.
        strFileName = strDataPath & "tmpresult.tmp"
        ' FreeFile supplies an unused file number, kept in the class-level intFileNum and used by
        ' every Input call below and by the FileClose at the end.
        intFileNum = FreeFile()
        ' Sequential input mode means each Input call takes the next delimited field and reading
        ' never rewinds, which is why every branch must consume fields in exactly the order they
        ' were written.
        FileOpen(intFileNum, strFileName, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        Dim myRchTxt As MyRechTxt2
        ' All output in this procedure goes to this one control on the form.
        myRchTxt = frmTestMyControl.MyRechTxt1
        ' The heading and SetDefault run before the account check, so the heading is written even
        ' when the result values are withheld.
        WriteT3("三、计算结果", False)
        SetDefault(False)

        ' Or evaluates both Boolean flags before the call; values are read and written only when
        ' yFuncTestAccount returns False, otherwise the file is opened and closed without a single
        ' read.
        If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, mdlPublic.strTestVersionBookEnd) Then
            ' A code that matches no Case reads nothing and writes nothing beyond the heading.
            Select Case strCurMbNm
                Case "hwxjr"
                    ' hwxjr consumes three fields in order: power, surface area and wire length;
                    ' each label is written first and its value is read just before being placed
                    ' on the same line.
                    myRchTxt.InsertString("(1) 辐射器功率p(w) = ", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(2) 辐射器表面面积f(m", False)
                    ' WriteUpNote falls between the unit text and the closing parenthesis, so its
                    ' output sits inside the unit, giving m, the note, then ") = value".
                    WriteUpNote("2", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(") = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(3) 电阻丝长度L(cm) = ", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    ' A line holding a single space closes each block and separates it from
                    ' whatever is written afterwards.
                    myRchTxt.InsertLineString(" ", False)
                Case "djjrf"
                    myRchTxt.InsertString("(1) 所需电量p", False)
                    ' WriteDownNote sits between the symbol and its unit, so the note follows p
                    ' directly and the unit and value come after it.
                    WriteDownNote("1", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(w) = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(2)  电器设备电功率p", False)
                    WriteDownNote("2", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(w) = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(3) 加热每立方米使用功率w(w) = ", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                ' The drqf codes read one or two fields each; drqf4 ends without the blank
                ' separator line that the other drqf branches write.
                Case "drqf1"
                    WriteSpace(4, False)
                    myRchTxt.InsertString("基层面传热量q", False)
                    WriteDownNote("1", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(kj/h)= " & strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                Case "drqf2"
                    WriteSpace(4, False)
                    myRchTxt.InsertString("(1)模板传热量q", False)
                    WriteDownNote("2", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(kj/h) = " & strPara, False)
                    WriteSpace(8, False)

                    myRchTxt.InsertString("(2)恒温阶段混凝土消耗热量q", False)
                    WriteDownNote("h", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(kj/h) = " & strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                Case "drqf3"
                    WriteSpace(4, False)
                    myRchTxt.InsertString("(1)升温阶段消耗热量q", False)
                    WriteDownNote("S", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(kj/h) = " & strPara, False)
                    WriteSpace(8, False)

                    myRchTxt.InsertString("(2)所需用电功率p = ", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                Case "drqf4"
                    WriteSpace(4, False)
                    myRchTxt.InsertString("需要加热器数量为　N", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(" = " & strPara, False)
                ' mgmbf reads six values in a fixed order; the first two are labelled kj/h and the
                ' last four W, so fields out of order in the file would appear under the wrong
                ' unit.
                Case "mgmbf"
                    myRchTxt.InsertString("(1) 毛孔向混凝土散发热量q", False)
                    WriteDownNote("1", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(kj/h) = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(2) 混凝土经模板散发热量q", False)
                    WriteDownNote("2", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(kj/h) = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(3) 混凝土经初温到终温所需热量q", False)
                    WriteDownNote("3", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(W) = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(4) 混凝土升温期所需热量q", False)
                    WriteDownNote("4", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(W) = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(5) 等温期经模板散发热量q", False)
                    WriteDownNote("5", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(W) = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(6) 混凝土全部加热过程总热量q", False)
                    WriteDownNote("6", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(W) = " & strPara, False)
                    WriteSpace(4, False)
                    myRchTxt.InsertLineString(" ", False)
                Case "npf"
                    ' npf interleaves integer flags with values, and each flag only decides
                    ' whether a value is shown: both sides of every test read the same number of
                    ' fields, so later reads stay aligned.
                    WriteZWL_U_D("经计算得：", True, False)
                    WriteZWL_U_D("围护结构传热系数K(W/m2.K):　", True, False)
                    WriteZW_U_D("  K = ", False, False)
                    Input(intFileNum, strPara)
                    WriteZWL_U_D(strPara & " W/m#2#.K", True, False)
                    ' Flag 0 shows the two parts and their sum; any other value skips straight to
                    ' the total.
                    Input(intFileNum, intSsExistFlag)
                    If intSsExistFlag = 0 Then
                        WriteZWL_U_D("通过围护结构各部位的散热量之和:　", True, False)
                        WriteZW_U_D("  Q&1& = ", False, False)
                        Input(intFileNum, strPara)
                        WriteZWL_U_D(strPara & " W", True, False)
                        WriteZWL_U_D("由通风换气引起的热损失:　", True, False)
                        WriteZW_U_D("  Q&2& = ", False, False)
                        Input(intFileNum, strPara)
                        WriteZWL_U_D(strPara & " W", True, False)

                        WriteZWL_U_D("暖棚总耗热量:　", True, False)
                        WriteZW_U_D("  Q&0& =  Q&1& +  Q&2& = ", False, False)
                        Input(intFileNum, strPara)
                        WriteZW_U_D(strPara & " W ", False, False)
                        ' The total arrives as two fields, the first written with W and the second
                        ' after an equals sign with kW, so both figures come from the file and no
                        ' unit conversion happens here.
                        Input(intFileNum, strPara)
                        myRchTxt.InsertString(" = " & strPara, False)
                        myRchTxt.InsertLineString("kW", False)
                    Else
                        ' These two reads drop the fields that the flag-0 path shows as Q1 and Q2,
                        ' so the next Input lands on the total exactly as in that path.
                        Input(intFileNum, strPara)
                        Input(intFileNum, strPara)
                        WriteZWL_U_D("暖棚总耗热量:　", True, False)
                        WriteZW_U_D("  Q&0& = ", False, False)
                        Input(intFileNum, strPara)
                        WriteZW_U_D(strPara & " W ", False, False)
                        Input(intFileNum, strPara)
                        myRchTxt.InsertString(" = " & strPara, False)
                        myRchTxt.InsertLineString("kW", False)
                    End If

                    ' Unlike the first flag, this one and the next show their value only when
                    ' equal to 1. Trace with flags 1, 0, 1: the total heat, fuel line skipped,
                    ' heater count shown, with ten fields read in all (K, three flags, four heat
                    ' fields, fuel, count).
                    Input(intFileNum, intSsExistFlag)
                    If intSsExistFlag = 1 Then
                        WriteZWL_U_D("每小时燃料消耗量(kg/h):　", True, False)
                        WriteZW_U_D("  G&p& = ", False, False)
                        Input(intFileNum, strPara)
                        WriteZWL_U_D(strPara & " kg/h", True, False)
                    Else
                        ' Read and discarded so the following flag is taken from the right
                        ' position.
                        Input(intFileNum, strPara)
                    End If

                    Input(intFileNum, intSsExistFlag)
                    If intSsExistFlag = 1 Then
                        WriteZWL_U_D("需要电加热器数量:　", True, False)
                        WriteZW_U_D("  N = ", False, False)
                        Input(intFileNum, strPara)
                        WriteZWL_U_D(strPara & " 个", True, False)
                    Else
                        ' Same discard as above; it keeps the field count fixed even though
                        ' nothing follows in this branch.
                        Input(intFileNum, strPara)
                    End If
                ' nbtqf reads two values, steam amount then number of holes.
                Case "nbtqf"
                    myRchTxt.InsertString("(1) 蒸汽用量 W(kg)  = ", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(2) 预留孔数 n  = ", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                ' xrlql reads four values; the second and fourth labels are assembled in pieces
                ' around the note calls, with the value read only after the whole label is
                ' written.
                Case "xrlql"
                    myRchTxt.InsertString("(1) 冷却面系数m", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(" = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(2)  混凝土养护平均温度t", False)
                    WriteDownNote("p", False)
                    myRchTxt.InsertString("(c", False)
                    WriteUpNote("0", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(") = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(3) 模板及保温材料总热阻r = ", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(4) 混凝土冷却到0", False)
                    WriteUpNote("0", False)
                    myRchTxt.InsertString("c时的延续时间t", False)
                    WriteDownNote("0", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString("(h) = " & strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                ' yhrl reads five values whose note numbers run 2, 3, 1, 5, Z rather than in label
                ' order, so the note shown does not follow the item numbering.
                Case "yhrl"
                    myRchTxt.InsertString("(1) 升温时模板及保温材料吸收热量q", False)
                    WriteDownNote("2", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(" = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(2)  升温时模板及保温材料传出热量q", False)
                    WriteDownNote("3", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(" = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(3) 升温时混凝土吸收热量q", False)
                    WriteDownNote("1", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(" = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(4) 恒温时模板及保温材料传出热量q", False)
                    WriteDownNote("5", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(" = " & strPara, False)
                    WriteSpace(4, False)

                    myRchTxt.InsertString("(5) 混凝土加热养护整个时期所需总热量q", False)
                    WriteDownNote("Z", False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(" = " & strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                ' The four yhsj codes share one layout: a single field is written as-is with no
                ' label of its own, then two blank lines.
                Case "yhsj1", "yhsj2", "yhsj3", "yhsj4"
                    WriteSpace(4, False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertString(strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                    myRchTxt.InsertLineString(" ", False)
                ' The five yhcw codes write one field with InsertString, and the next call adds
                ' the degree sign after it before ending the line.
                Case "yhcw1", "yhcw2", "yhcw3", "yhcw4", "yhcw5"
                    WriteSpace(8, False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertString(strPara, False)
                    myRchTxt.InsertLineString("℃", False)
                    myRchTxt.InsertLineString(" ", False)
                ' yhcw6 reads three fields, each written on its own line; the first is indented
                ' four spaces and the other two eight.
                Case "yhcw6"
                    WriteSpace(4, False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    WriteSpace(8, False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    WriteSpace(8, False)
                    Input(intFileNum, strPara)
                    myRchTxt.InsertLineString(strPara, False)
                    myRchTxt.InsertLineString(" ", False)
                    myRchTxt.InsertLineString(" ", False)
            End Select
            ' Clears only this local reference; the control on the form and its text are
            ' unaffected.
            myRchTxt = Nothing
        End If
        ' Reached on the test-account path and for unmatched codes as well; the file must hold at
        ' least as many fields as the chosen branch reads, or Input raises an end-of-file error
        ' before this point.
        FileClose(intFileNum)
    End Sub
#End Region
End Class
