''' <summary>
''' Builds the pipe-jacking force report in frmTestMyControl.MyRechTxt1 from values already stored
''' in a data file; it prints those values and computes none of them. WriteDingGuanBook opens the
''' file and passes its number first to WriteDingGuanParam and then to WriteDingGuanCalu.
''' WriteDingGuanCalu calls WriteDingGuanLength only when the file's check flag is 1. All three
''' methods read from one sequential file position, so the order of the calls and of the Input
''' statements is the file layout. Reordering, adding or skipping any read shifts every later value.
''' </summary>
Public Class Szjs_JssDingguan : Inherits ClsBK
    Private PowerBmp As New InsertBmp

    Sub WriteDingGuanBook(ByVal strPath As String, ByVal strWork As String)
        ' The passed strPath is replaced by the application folder and then given a trailing
        ' backslash, so the later strPath & "bmp\..." forms a valid path.
        strPath = My.Application.Info.DirectoryPath
        If Right(strPath, 1) = "\" Then
            strPath = strPath
        Else
            strPath = strPath & "\"
        End If
        Dim StrTemp As Short
        Dim strFileName As String
        Dim FileNum As Integer


        ' strWork is prepended verbatim, so when it names a folder it must already end with a
        ' separator.
        strFileName = strWork & "CAL_XXXX.DAT"
        FileNum = FreeFile()
        FileOpen(FileNum, strFileName, OpenMode.Input)
        ' The first field is read into a local that is never used; the read only moves the file
        ' past it before the parameter section.
        Input(FileNum, StrTemp)


        WriteTitle("顶管顶力计算书", False)

        Call InsertLineStringEx("", False)

        Call SetHead_2(False)
        Call WriteZWL("依据规范:", True, False)
        Call SetDefault(False)
        Call WriteZWL("《建筑施工计算手册》(江正荣 编著)", True, False)

        Call WriteT2("一. 参数信息", False)
        ' The same file number is passed on, so each section continues reading where the previous
        ' one stopped.
        Call WriteDingGuanParam(FileNum, strWork, strPath)

        Call WriteT2("二. 顶管计算", False)

        Call WriteDingGuanCalu(FileNum, strWork, strPath)

        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("", False)
        Call InsertLineStringEx("", False)
        FileClose(FileNum)

    End Sub

    '输出计算条件
    Private Sub WriteDingGuanParam(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim StrTemp As String = ""      '读字符串

        Dim L, W, D As Single

        Dim C As Short
        '------------------------
        Dim F2 As Single
        Dim F3 As Single
        Dim Pr As Single
        Dim F As Single

        ' Consumes one string field that is not printed, ahead of the numeric parameters.
        Input(nFileNum, StrTemp)

        With frmTestMyControl.MyRechTxt1

            ' The picture is inserted before any parameter text, so it appears above the
            ' description.
            Call PowerBmp.Pow_InsertBmpFile(strPath & "bmp\DingGuanbmp.bmp", 100, 100, True, False)


            ' These seven reads must match the file's field order exactly; their trailing comments
            ' show sample values only.
            Input(nFileNum, L)      '4.44长度
            Input(nFileNum, D)      '4.5外径
            Input(nFileNum, W)      '0.012壁厚
            Input(nFileNum, F2)      '510,400平均摩擦力系数
            Input(nFileNum, F3)      '300工具管正面阻力
            Input(nFileNum, Pr)      '8.14512局部气压压强
            Input(nFileNum, F)    '63，300

            .InsertString("本工程顶管长度为" & Format(L, "###0.00") & "m，", False)
            ' "####" prints a whole number, so 1230.4 prints as 1230.
            .InsertString("外径为" & Format(D, "####") & "mm，", False)
            ' "###0.00#" keeps two or three decimals: 0.012 prints as 0.012 and 12 prints as
            ' 12.00.
            .InsertString("顶管壁厚为" & Format(W, "###0.00#") & "mm。", False)
            .InsertLineString("", False)

            .InsertString("平均摩擦力系数为" & Format(F2, "###0.00") & "kN/m^2，", False)
            .InsertString("工具管正面阻力为" & Format(F3, "###0.00") & "kN/m^2，", False)
            .InsertString("局部气压压强为" & Format(Pr, "###0.00") & "kN/m^2，", False)
            .InsertLineString("", False)

            .InsertString("顶管能够承受最大顶力为" & Format(F, "###0.00") & "kN。", False)
            .InsertLineString("", False)

            Input(nFileNum, C)
            ' Only 0 prints the no-relay-ring sentence; every other value prints the relay-ring
            ' sentence.
            If C = 0 Then
                .InsertString("本工程顶管没有加设中继环。", False)
                .InsertLineString("", False)
            Else
                .InsertString("本工程顶管采用加设中继环设计。", False)
                .InsertLineString("", False)
            End If
            .InsertLineString("", False)
            .InsertLineString("", False)

        End With
    End Sub


    '输出计算过程
    Private Sub WriteDingGuanCalu(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)

        Dim StrTemp As String = ""      '读字符串
        Dim F1, D, Pr, F2, F3, F4, F5, F6 As Single
        Dim C As Short
    
        Input(nFileNum, StrTemp)
        With frmTestMyControl.MyRechTxt1
            Call WriteSpace(4, False)
            .InsertLineString("顶管顶力计算", False)

            ' Eight fields are read here and printed in read order into the two worked formulas:
            ' F1, D and Pr feed the first, with F2 as its result, and F3, F4 and F5 feed the
            ' second, with F6 as its result.
            Input(nFileNum, F1)     '210730工具管正面泥水压力
            Input(nFileNum, D)      '1.23外径
            Input(nFileNum, Pr)     '抗压强度
            Input(nFileNum, F2)     '6.646171485;F1 = 3.14×D#2#/4×P 
            Input(nFileNum, F3)     '摩擦力系数
            Input(nFileNum, F4)      '8.05
            Input(nFileNum, F5)
            Input(nFileNum, F6)

            .InsertString("工具管正面泥水压力F1： ", False)
            .InsertLineString("", False)
            Call WriteS_U_D("F1 = π×D#2#/4×P", True, False)
            .InsertLineString("其中F1 －　顶管泥水阻力(kN)", False)
            .InsertLineString("　　D  －　顶管外径(m)", False)
            .InsertLineString("　　P  －　顶管泥水最大压力(t/m^2)", False)
            .InsertLineString("P与土层密实度、土层含水量、地下水位状况有关。", False)
            .InsertLineString("", False)

            .InsertString("F1 = 3.14×" & Format(F1, "###0.00") & "^2/4×(", False)
            .InsertString(Format(D, "###0.00") & "+" & Format(Pr, "###0.00") & ") = ", False)
            .InsertLineString(Format(F2, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertLineString("", False)


            .InsertString("管壁摩擦阻力F2:", False)
            .InsertLineString("", False)
            Call WriteS_U_D("F2 = S×L×f", True, False)
            Call WriteSpace(12, False)
            .InsertLineString("S  －　顶管外周长(m)", False)
            Call WriteSpace(12, False)
            .InsertLineString("L  －　顶管长度(m)", False)
            Call WriteSpace(12, False)
            .InsertLineString("f  －　平均摩擦力系数(kN/m^2)", False)
            .InsertLineString("f与管道的埋设深度、土质、地下水位等因素有关。", False)
            .InsertLineString("", False)

            .InsertString("F2 = 3.14×" & Format(F3, "###0.00") & "×" & Format(F4, "###0.00") & "×", False)
            .InsertString(Format(F5, "###0.00") & " = ", False)
            .InsertLineString(Format(F6, "###0.00") & "kN", False)
            .InsertLineString("", False)

            ' F1 to F3 are reused for the next three fields, which are the two resistances and
            ' their total as stored.
            Input(nFileNum, F1)
            Input(nFileNum, F2)
            Input(nFileNum, F3)

            .InsertString("顶管总阻力为以上阻力之和 F： ", False)
            .InsertLineString("", False)
            .InsertString("F = " & Format(F1, "###0.00") & " + " & Format(F2, "###0.00") & " = ", False)
            .InsertLineString(Format(F3, "###0.00") & "kN", False)
            .InsertLineString("", False)

            ' The check flag and the maximum force are both read before the branch, so both
            ' branches start from the same file position.
            Input(nFileNum, C)
            Input(nFileNum, F1)


            ' Only C = 1 prints the over-limit warning and reads the six allowable-length fields.
            ' Any other value counts as passing and reads nothing more, so the file must hold
            ' those six fields only when the flag is 1.
            If C = 1 Then
                .InsertLineString("顶管管材能够承受最大顶力为" & Format(F1, "###0.00"), False)
                Call WriteW("计算所得顶管总阻力大于最大承受顶力，需要减小顶管的长度或增加中继环。", False, True, True)
                .InsertLineString("", False)
                Call WriteDingGuanLength(nFileNum, strWork, strPath)
            Else
                .InsertLineString("顶管管材能够承受最大顶力为" & Format(F1, "###0.00"), False)
                Call WriteW("计算所得顶管总阻力小于最大承受顶力，满足要求。", True, True, True)
            End If

            .InsertLineString("", False)

        End With
    End Sub

    Private Sub WriteDingGuanLength(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String)
        Dim F As Single
        Dim Fd As Single
        Dim F1 As Single
        Dim F2 As Single
        Dim D As Single
        Dim S As Single
        With frmTestMyControl.MyRechTxt1
            ' Six fields are read in fixed order: the face pressure, then the numbers filling L' =
            ' (Fd - F1)/(3.14×F2×D) = S. The result S is read from the file, not computed.
            Input(nFileNum, F)
            Input(nFileNum, Fd)  '最大承受顶力
            Input(nFileNum, F1)
            Input(nFileNum, F2)
            Input(nFileNum, D)
            Input(nFileNum, S)

            .InsertLineString("计算顶管最大允许长度，即允许顶进距离： ", False)
            .InsertString("工具管正面泥水压力F1 = " & Format(F, "###0.00") & "kN", False)
            .InsertLineString("", False)
            .InsertString("顶管允许顶进距离 L' = (" & Format(Fd, "###0.00") & "-" & Format(F1, "###0.00") & ")/(3.14×", False)
            .InsertString(Format(F2, "###0.00") & "×" & Format(D, "###0.00") & ") = ", False)
            .InsertLineString(Format(S, "###0.00") & "m", False)
            .InsertLineString("", False)


        End With
    End Sub

   
End Class
