''' <summary>
''' Produces a beam reinforcement calculation report by reading a sequential text data file named
''' CAL_XXXX.DAT in the work folder and writing formatted Chinese sentences through the inherited
''' report-writer methods. WriteJiSuanShu writes the title and then calls Write_Jing_Book.
''' Write_Jing_Book reads a leading type code and picks one of two writer chains: code 3 runs
''' WriteValue_D, WriteValue_E and WriteValue_C, and any other code runs WriteValue_A, WriteValue_B
''' and WriteValue_C. All writers share one open file number and consume fields strictly in order,
''' so each Input call must match the file's field layout; a writer that reads one field too many or
''' too few shifts every value read after it.
''' </summary>
Public Class Jkzh_BRein
    Inherits ReportWriterBase


    ''' <summary>
    ''' Writes the title before the body; Write_Jing_Book opens and closes the data file itself, so
    ''' no file needs to be open on entry.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)

        JSS_Protect()
        JSS_Title()
        Write_Jing_Book(strPath, strWork)

    End Sub

    Private Sub JSS_Title()
        Me.WriteT1("梁配筋计算说明书")
    End Sub
    Private Sub JSS_Protect()

    End Sub
    ''' <summary>
    ''' Reads the first field as the beam type code, then hands the same file number to three
    ''' section writers in turn. The Try/Finally closes the file even if a read fails partway;
    ''' FileOpen sits before the Try, so a missing file raises before any section is written and
    ''' there is no handle to close.
    ''' </summary>
    Public Sub Write_Jing_Book(ByRef strPath As String, ByRef strWork As String)
        Dim strFilename As String
        Dim m_iFileJkzh As Integer, iValue As Integer
        ' strWork is concatenated directly, so it must already end with a path separator for the
        ' file name to land inside that folder.
        strFilename = strWork + "CAL_XXXX.DAT"
        m_iFileJkzh = FreeFile()
        FileOpen(m_iFileJkzh, strFilename, OpenMode.Input)
        Try
        Input(m_iFileJkzh, iValue)
        ' Code 3 selects the axial-force (eccentric compression) layout; every other value,
        ' including 0, falls to the bending layout in the Else branch.
        If iValue = 3 Then

            ' '''''''''''''''''''''''''''
            ' 以下是梁的第1部分
            ' 梁的初始数据
            ' '''''''''''''''''''''''''''''''''''''''
            Call Me.SetHead_2()
            Me.WriteZWL("梁配筋计算参数:", True)
            ' SetDefault is called after each heading and before its writer, so the writer starts
            ' from the default style rather than the heading style set by SetHead_2.
            Call Me.SetDefault()
            WriteValue_D(m_iFileJkzh, strPath)

            ' '''''''''''''''''''''''''''''''''''''''
            ' 以下是梁的第2部分  
            ' 梁的计算结果
            ' '''''''''''''''''''''''''''''''''''''''
            Call Me.SetHead_2()
            Me.WriteZWL("梁自动配筋结果:", True)
            Call Me.SetDefault()
            WriteValue_E(m_iFileJkzh, strPath)

            ' ''''''''''''''''''''''''''''''''''''
            ' 以下是梁的第3部分  
            ' 梁配筋的复核
            ' '''''''''''''''''''''''''''''''''''''
            Call Me.SetHead_2()
            Me.WriteZWL("对话框配筋数据验算:", True)
            Call Me.SetDefault()
            ' WriteValue_C is shared by both branches, so WriteValue_E and WriteValue_B must each
            ' leave the file positioned exactly at the check block.
            WriteValue_C(m_iFileJkzh, strPath)


        Else
            ' '''''''''''''''''''''''''
            ' 以下是梁的第1部分
            ' 梁的初始数据
            ' ''''''''''''''''''''''''''''''''''''''
            Call Me.SetHead_2()
            Me.WriteZWL("梁配筋计算参数:", True)
            Call Me.SetDefault()
            WriteValue_A(m_iFileJkzh, strPath)

            ' '''''''''''''''''''''''''''''''''''''''
            ' 以下是梁的第2部分  
            ' 梁的计算结果
            ' ''''''''''''''''''''''''''''''''''''''
            Call Me.SetHead_2()
            Me.WriteZWL("梁自动配筋结果:", True)
            Call Me.SetDefault()
            Call WriteValue_B(m_iFileJkzh, strPath)

            ' ''''''''''''''''''''''''''''''''''''''''
            ' 以下是梁的第3部分  
            ' 梁自动配筋结果数据检验
            ' '''''''''''''''''''''''''''''''''''''''''
            Call Me.SetHead_2()
            Me.WriteZWL("对话框配筋数据验算:", True)
            Call Me.SetDefault()
            Call WriteValue_C(m_iFileJkzh, strPath)
        End If
        Finally
        FileClose(m_iFileJkzh)
        End Try
    End Sub


    ''' <summary>
    ''' Writes the input parameters for a bending beam, consuming 12 fields in order: type code, two
    ''' moments, two reduction coefficients, two reduced moments, width, height, concrete grade,
    ''' steel grade and cover thickness.
    ''' </summary>
    Private Sub WriteValue_A(ByRef nFileNum As Integer, ByRef strPath As String)

        Dim dPp1, dMidMMax, dPp2 As Object
        Dim dSupMMin, dMidMMin As Single
        Dim Bnodl As Object, Hnodl As Short
        Dim level, hh As Short
        Me.WriteZWL("", True)
        Input(nFileNum, hh)                         '====梁计算类型 1-3 锁口  5-8 腰梁
        '''输出计算条件
        Call Me.WriteSpace(8)
        ' Only codes 1 and 2 print a sentence; any other code leaves just the indent, and reading
        ' carries on unchanged.
        If hh = 1 Then
            Me.WriteZWL("所选择的梁为第一道支撑的锁口梁。由内力计算可知：", True)
        ElseIf hh = 2 Then
            Me.WriteZWL("所选择的梁为腰部圈梁。由内力计算可知：", True)
        End If
        Input(nFileNum, dPp1)                       '====最大正弯矩
        Input(nFileNum, dSupMMin)                   '====最大负弯矩
        Call Me.WriteSpace(8)
        ' "###0" rounds to a whole number, e.g. 1234.6 prints as "1235".
        Me.WriteZW("水平方向最大正弯矩(跨中弯矩) M = " + Format(dPp1, "###0") + "kN.m，", False)
        Me.WriteZWL("最大负弯矩(支座弯矩) M = " + Format(dSupMMin, "###0") + "kN.m", True)
        Input(nFileNum, dMidMMax)                   '跨中弯矩折减系数
        Input(nFileNum, dMidMMin)                   '支座弯矩折减系数
        Call Me.WriteSpace(8)
        Me.WriteZW("跨中和支座的弯矩调幅折减系数分别为", False)
        Me.WriteZWL(Format(dMidMMax, "###0.00") + "," + Format(dMidMMin, "###0.00"), True)
        Input(nFileNum, dPp2)                       '折减后的梁配筋跨中正弯矩
        ' dMidMMin is reused: it held the support reduction coefficient and now receives the
        ' reduced support moment, so the coefficient has to be printed before this read.
        Input(nFileNum, dMidMMin)                   '支座配筋正弯矩
        Call Me.WriteSpace(8)
        Me.WriteZW("折减后的梁配筋跨中正弯矩 M = ", False)
        Me.WriteZW(Format(dPp2, "###0") + "kN.m,支座负弯矩 M = ", False)
        Me.WriteZWL(Format(dMidMMin, "###0") + "kN.m", True)
        Input(nFileNum, Bnodl)                      '梁截面宽度
        Input(nFileNum, Hnodl)                      '梁截面高度
        Call Me.WriteSpace(8)
        Me.WriteZW("梁截面为" + Format(Bnodl, "###0") + "mm×", False)
        Me.WriteZWL(Format(Hnodl, "###0") + "mm", True)
        Input(nFileNum, dPp1)                       '混凝土标号
        Call Me.WriteSpace(8)
        ' Grades above 9 print without decimals (30 gives "C30"); 9 or less keeps one decimal (7.5
        ' gives "C7.5").
        If dPp1 > 9 Then
            Me.WriteZWL("混凝土标号C" + Format(dPp1, "###0"), True)
        Else
            Me.WriteZWL("混凝土标号C" + Format(dPp1, "###0.0"), True)
        End If
        Input(nFileNum, level)                      '钢筋标号
        Call Me.WriteSpace(8)
        Me.WriteZW("钢筋级别为", False)
        ' Any level other than 1 or 2, including 0, prints as Ⅲ.
        If level = 1 Then
            Me.WriteZWL("Ⅰ级钢筋", True)
        ElseIf level = 2 Then
            Me.WriteZWL("Ⅱ级钢筋", True)
        Else
            Me.WriteZWL("Ⅲ级钢筋", True)
        End If
        ' level is reused for the cover thickness once the steel grade has been written.
        Input(nFileNum, level)          '梁保护层厚度
        Call Me.WriteSpace(8)
        Me.WriteZWL("保护层厚度" + Format(level, "###0") + "mm", True)
        Me.WriteZWL("", True)
    End Sub


    ''' <summary>
    ''' Writes the bending results for midspan and then supports. Each part starts with a status
    ''' flag: -1 means over-reinforced and no further fields follow for that part; 1 marks
    ''' construction reinforcement, 2 double-row bars, and any other value single-row bars. Midspan
    ''' reads 5 fields after the flag; the support part reads 7, covering the left and right bars.
    ''' </summary>
    Private Sub WriteValue_B(ByRef nFileNum As Integer, ByRef strPath As String)
        '读入梁计算结果
        ' ''''''''''''''''''''''''''''''''''''''''
        '  梁计算结果
        ' ''''''''''''''''''''''''''''''''''''''''
        Dim intValue As Short

        Dim F1, R1 As Object, R2 As Single
        Dim pp2 As Object
        Dim sp1 As Short
        Me.WriteZWL("", True)
        Call Me.WriteSpace(8)
        Me.WriteZWL("梁配筋参照《混凝土结构设计规范》(GB50010-2010)，按照正截面水平受弯承载力计算。", True)
        Call Me.WriteSpace(8)
        Me.WriteZWL("经计算得到：", True)
        Me.WriteZWL("", True)

        '梁跨中配筋
        Input(nFileNum, intValue)
        ' -1 skips the area, depth, ratio and bar fields entirely, so the next Input reads the
        ' support flag.
        If intValue = -1 Then
            Call Me.WriteSpace(12)
            Me.WriteZWL("梁跨中钢筋弯矩设计值大于极限最大弯矩，超筋。", True)
        Else
            Input(nFileNum, F1)
            Input(nFileNum, R1)
            Input(nFileNum, R2)
            Call Me.WriteSpace(12)
            If intValue = 1 Then
                Me.WriteZW("梁跨中采用构造配筋，", False)
            End If
            Me.WriteZW("梁跨中配筋面积" + Format(F1, "###0") + "mm", False)
            ' WriteUpNote("2") follows "mm" to give the area unit its exponent.
            Me.WriteUpNote("2")
            Me.WriteZW("，混凝土受压区高度" + Format(R1, "###0.0") + "mm，", False)
            ' The ratio keeps two decimals, e.g. 0.856 prints as "0.86%".
            Me.WriteZWL("受拉钢筋配筋率" + Format(R2, "###0.00") + "%", True)

            Call Me.WriteSpace(12)
            Input(nFileNum, pp2)
            Input(nFileNum, sp1)
            If intValue = 2 Then
                Me.WriteZW("梁跨中采用双排筋，", False)
            Else
                Me.WriteZW("梁跨中采用单排筋，", False)
            End If
            ' Bar count and diameter print as count φ diameter, e.g. 4 and 22 give "4φ22".
            Me.WriteZWL(Format(pp2, "###0") + "φ" + Format(sp1, "###0"), True)
        End If
        Me.WriteZWL("", True)

        ' '''''''''''''''''''''''''''''''''''''''''''''
        '  梁支座配筋
        ' '''''''''''''''''''''''''''''''''''''''''''''
        Input(nFileNum, intValue)
        If intValue = -1 Then
            Call Me.WriteSpace(12)
            Me.WriteZWL("梁支座钢筋弯矩设计值大于极限最大弯矩，超筋。", True)
        Else
            Input(nFileNum, F1)
            Input(nFileNum, R1)
            Input(nFileNum, R2)
            Call Me.WriteSpace(12)
            If intValue = 1 Then
                Me.WriteZW("梁支座采用构造配筋，", False)
            End If
            Me.WriteZW("梁支座配筋面积" + Format(F1, "###0") + "mm", False)
            Me.WriteUpNote("2")
            ' R1 and R2 still consume their two fields so the bar pairs below are read from the
            ' right position; only the area is written for supports.
            Me.WriteZWL("", True)
            Call Me.WriteSpace(12)
            Input(nFileNum, pp2)
            Input(nFileNum, sp1)
            ' The same flag decides single or double row for both the left and the right end.
            If intValue = 2 Then
                Me.WriteZW("梁左端支座采用双排筋，", False)
            Else
                Me.WriteZW("梁左端支座采用单排筋，", False)
            End If
            Me.WriteZWL(Format(pp2, "###0") + "φ" + Format(sp1, "###0"), True)

            Call Me.WriteSpace(12)
            Input(nFileNum, pp2)
            Input(nFileNum, sp1)
            If intValue = 2 Then
                Me.WriteZW("梁右端支座采用双排筋，", False)
            Else
                Me.WriteZW("梁右端支座采用单排筋，", False)
            End If
            Me.WriteZWL(Format(pp2, "###0") + "φ" + Format(sp1, "###0"), True)
        End If
        Me.WriteZWL("", True)

    End Sub

    ''' <summary>
    ''' Writes the check of the dialog-entered bars for midspan, left end and right end. Each part
    ''' reads four fields (bar count, diameter, area and a pass flag), 12 fields in all. Flag 1
    ''' prints the passing verdict; any other value prints the failing one.
    ''' </summary>
    Private Sub WriteValue_C(ByRef nFileNum As Integer, ByRef strPath As String)


        ' ''''''''''''''''''''''''''''''''''''''''''''''''''
        ' 读入对话框配筋和重新计算的验算结果
        ' ''''''''''''''''''''''''''''''''''''''''''''''''''

        Dim iValue As Short
        Dim m1, t1 As Object, pp1 As Short

        Me.WriteZWL("", True)


        Input(nFileNum, m1)
        Input(nFileNum, pp1)
        Input(nFileNum, t1)
        ' The pass flag is the fourth field of each group, after the area.
        Input(nFileNum, iValue)

        Call Me.WriteSpace(8)
        Me.WriteZW("梁跨中钢筋" + Format(m1, "###0") + "φ" + Format(pp1, "###0") + "，", False)
        Me.WriteZW("面积" + Format(t1, "###0") + "mm", False)
        Me.WriteUpNote("2")
        Me.WriteZW("，", False)
        ' The verdict is written in red, and SetDefault afterwards restores the normal style
        ' before the next part.
        Call Me.SetRed_Color()
        If iValue = 1 Then
            Me.WriteZWL("满足设计弯矩的配筋要求!", True)
        Else
            Me.WriteZWL("不满足设计弯矩的配筋要求!", True)
        End If

        Call Me.SetDefault()
        Input(nFileNum, m1)
        Input(nFileNum, pp1)
        Input(nFileNum, t1)
        Input(nFileNum, iValue)
        Call Me.WriteSpace(8)
        Me.WriteZW("梁左端钢筋" + Format(m1, "###0") + "φ" + Format(pp1, "###0") + "，", False)
        Me.WriteZW("面积" + Format(t1, "###0") + "mm", False)
        Me.WriteUpNote("2")
        Me.WriteZW("，", False)
        Call Me.SetRed_Color()
        If iValue = 1 Then
            Me.WriteZWL("满足设计弯矩的配筋要求!", True)
        Else
            Me.WriteZWL("不满足设计弯矩的配筋要求!", True)
        End If
        Call Me.SetDefault()
        Input(nFileNum, m1)
        Input(nFileNum, pp1)
        Input(nFileNum, t1)

        '右端支座验算
        Input(nFileNum, iValue)
        Call Me.WriteSpace(8)
        Me.WriteZW("梁右端钢筋" + Format(m1, "###0") + "φ" + Format(pp1, "###0") + "，", False)
        Me.WriteZW("面积" + Format(t1, "###0") + "mm", False)
        Me.WriteUpNote("2")
        Me.WriteZW("，", False)
        Call Me.SetRed_Color()
        If iValue = 1 Then
            Me.WriteZWL("满足设计弯矩的配筋要求!", True)
        Else
            Me.WriteZWL("不满足设计弯矩的配筋要求!", True)
        End If

        Call Me.SetDefault()
        Me.WriteZWL("", True)

        Me.WriteZWL("", True)

    End Sub


    ''' <summary>
    ''' Writes input parameters for a support beam under axial force. The layout matches
    ''' WriteValue_A except that it starts with the maximum axial force instead of a type code and
    ''' always prints the support-beam sentence; it reads 12 fields in all.
    ''' </summary>
    Private Sub WriteValue_D(ByRef nFileNum As Integer, ByRef strPath As String)
        Dim dPp1, dMidMMax, dMaxN, dPp2 As Object
        Dim dSubMMin As Single
        Dim Bnodl As Object, Hnodl As Short
        Dim level As Short
        Me.WriteZWL("", True)
        Call Me.WriteSpace(8)
        Me.WriteZWL("所选择的梁为支撑梁。由内力计算可知：", True)
        Input(nFileNum, dMaxN)                        '水平方向最大轴心力
        Call Me.WriteSpace(8)
        Me.WriteZWL("最大的轴向力 N = " + Format(dMaxN, "###0") + "kN", True)

        ' dPp1 is reused later for the concrete grade, after this moment has been printed.
        Input(nFileNum, dPp1)                                 '力矩
        Input(nFileNum, dSubMMin)                              '支座负弯矩
        Call Me.WriteSpace(8)
        Me.WriteZW("水平方向最大正弯矩(跨中弯矩) M = " + Format(dPp1, "###0") + "kN.m，", False)
        Me.WriteZWL("最大负弯矩(支座弯矩) M = " + Format(dSubMMin, "###0") + "kN.m", True)
        Input(nFileNum, dMidMMax)                   '跨中轴力折减系数
        ' dSubMMin holds three values in turn (support moment, support coefficient, reduced
        ' support moment); each is printed before the next read overwrites it.
        Input(nFileNum, dSubMMin)                   '支座弯矩折减系数
        Call Me.WriteSpace(8)
        Me.WriteZW("跨中和支座的弯矩调幅折减系数分别为", False)
        Me.WriteZWL(Format(dMidMMax, "###0.00") + "," + Format(dSubMMin, "###0.00"), True)
        Input(nFileNum, dPp2)                       '折减后的梁配筋跨中正弯矩
        Input(nFileNum, dSubMMin)                   '支座配筋正弯矩
        Call Me.WriteSpace(8)
        Me.WriteZW("折减后的梁配筋跨中正弯矩 M = ", False)
        Me.WriteZW(Format(dPp2, "###0") + "kN.m,支座负弯矩 M = ", False)
        Me.WriteZWL(Format(dSubMMin, "###0") + "kN.m", True)
        Input(nFileNum, Bnodl)                      '梁截面宽度
        Input(nFileNum, Hnodl)                      '梁截面高度
        Call Me.WriteSpace(8)
        Me.WriteZW("梁截面为" + Format(Bnodl, "###0") + "mm×", False)
        Me.WriteZWL(Format(Hnodl, "###0") + "mm", True)
        Input(nFileNum, dPp1)                       '混凝土标号
        Call Me.WriteSpace(8)
        If dPp1 > 9 Then
            Me.WriteZWL("混凝土标号C" + Format(dPp1, "###0"), True)
        Else
            Me.WriteZWL("混凝土标号C" + Format(dPp1, "###0.0"), True)
        End If
        Input(nFileNum, level)                      '钢筋标号
        Call Me.WriteSpace(8)
        Me.WriteZW("钢筋级别为", False)
        If level = 1 Then
            Me.WriteZWL("Ⅰ级钢筋", True)
        ElseIf level = 2 Then
            Me.WriteZWL("Ⅱ级钢筋", True)
        Else
            Me.WriteZWL("Ⅲ级钢筋", True)
        End If
        Input(nFileNum, level)          '梁保护层厚度
        Call Me.WriteSpace(8)
        Me.WriteZWL("保护层厚度" + Format(level, "###0") + "mm", True)
        Me.WriteZWL("", True)
    End Sub


    ''' <summary>
    ''' Writes eccentric-compression results for midspan and then supports. Each part reads a flag;
    ''' -1 means a limit was exceeded and is followed by three (flag, value) pairs for the
    ''' stability, slenderness and compression-depth limits. Otherwise five (flag, value) pairs of
    ''' intermediate values follow, then area and reinforcement ratio, then bar count and diameter:
    ''' one pair at midspan, left and right pairs at supports.
    ''' </summary>
    Private Sub WriteValue_E(ByRef nFileNum As Integer, ByRef strPath As String)

        ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' 读入梁计算结果
        ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim iValue As Short
        Dim r1 As Single, t1 As Object, j As Short

        Dim m1 As Object


        Me.WriteZWL("", True)
        Call Me.WriteSpace(8)
        Me.WriteZWL("梁配筋参照《混凝土结构设计规范》(GB50010-2010)，按照正截面偏心受压承载力计算。", True)
        Call Me.WriteSpace(8)
        Me.WriteZWL("经计算得到：", True)
        Me.WriteZWL("", True)


        ' ''''''''''''''''''''''''''''''''''''''''''''
        ' 梁跨中配筋
        ' ''''''''''''''''''''''''''''''''''''''''''''
        Call Me.WriteSpace(12)
        Me.WriteZWL("梁跨中：", True)
        Input(nFileNum, iValue)
        If iValue = -1 Then
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            ' Within each pair only a flag of 1 prints its line, but the value is always read, so
            ' every pair costs two fields whether shown or not.
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                ' The limit keeps one decimal, e.g. 30 prints as "30.0".
                Me.WriteZWL("轴心受压构件稳定系数计算超限 l/i>" + Format(m1, "###0.0"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("偏心受压构件长细比计算超限 lo/h>" + Format(m1, "###0.0"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("受压区高度超限 x>h:" + Format(m1, "###0.0"), True)
            End If
        Else
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("轴心受压构件稳定系数φ=" + Format(m1, "###0.0"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("初始偏心矩 ei=" + Format(m1, "###0.00"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("偏心矩增大系数 η=" + Format(m1, "###0.00"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("相对受压区高度(大偏心) ξ=" + Format(m1, "###0.00"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("相对受压区高度(小偏心) ξ=" + Format(m1, "###0.00"), True)
            End If

            Input(nFileNum, m1)
            Input(nFileNum, r1)
            Call Me.WriteSpace(12)
            ' Reached for any flag other than -1; only 1 adds the construction-reinforcement
            ' prefix.
            If iValue = 1 Then
                Me.WriteZW("梁跨中采用构造配筋，", False)
            End If
            Me.WriteZW("梁跨中配筋面积" + Format(m1, "###0") + "mm", False)
            Me.WriteUpNote("2")
            Me.WriteZWL("", True)

            Call Me.WriteSpace(12)
            Me.WriteZWL("全截面计算配筋率ρ=" + Format(r1, "###0.00") + "%", True)

            Call Me.WriteSpace(12)
            Input(nFileNum, t1)
            Input(nFileNum, j)
            ' Midspan always reports bars spread evenly around the section, whatever iValue was.
            Me.WriteZW("梁跨中采用四周均匀配筋，", False)
            Me.WriteZWL(Format(t1, "###0") + "φ" + Format(j, "###0"), True)
        End If
        Me.WriteZWL("", True)


        Call Me.WriteSpace(12)
        Me.WriteZWL("梁支座：", True)

        ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' 梁支座配筋
        ' '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Input(nFileNum, iValue)
        ' As at midspan, -1 reads only the three limit pairs before the part ends.
        If iValue = -1 Then
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("轴心受压构件稳定系数计算超限 l/i>" + Format(m1, "###0.0"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("偏心受压构件长细比计算超限 lo/h>" + Format(m1, "###0.0"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("受压区高度超限 x>h:" + Format(m1, "###0.0"), True)
            End If
        Else
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("轴心受压构件稳定系数φ=" + Format(m1, "###0.0"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("初始偏心矩 ei=" + Format(m1, "###0.00"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("偏心矩增大系数 η=" + Format(m1, "###0.00"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("相对受压区高度(大偏心) ξ=" + Format(m1, "###0.00"), True)
            End If
            Input(nFileNum, t1)
            Input(nFileNum, m1)
            If t1 = 1 Then
                Call Me.WriteSpace(12)
                Me.WriteZWL("相对受压区高度(小偏心) ξ=" + Format(m1, "###0.00"), True)
            End If

            Input(nFileNum, m1)
            Input(nFileNum, r1)
            Call Me.WriteSpace(12)
            If iValue = 1 Then
                Me.WriteZW("梁支座采用构造配筋，", False)
            End If
            Me.WriteZW("梁支座配筋面积" + Format(m1, "###0") + "mm", False)
            Me.WriteUpNote("2")
            Me.WriteZWL("", True)

            Call Me.WriteSpace(12)
            Me.WriteZWL("全截面计算配筋率ρ=" + Format(r1, "###0.00") + "%", True)

            Call Me.WriteSpace(12)
            Input(nFileNum, t1)
            Input(nFileNum, j)
            Me.WriteZW("梁左端支座采用", False)
            ' The left-end text is written with WriteZW and ends in a comma, so the right-end text
            ' follows it before WriteZWL closes the line.
            Me.WriteZW(Format(t1, "###0") + "φ" + Format(j, "###0") + "，", False)

            Input(nFileNum, t1)
            Input(nFileNum, j)
            Me.WriteZW("梁右端支座采用", False)
            Me.WriteZWL(Format(t1, "###0") + "φ" + Format(j, "###0"), True)
        End If
        Me.WriteZWL("", True)

    End Sub
End Class
