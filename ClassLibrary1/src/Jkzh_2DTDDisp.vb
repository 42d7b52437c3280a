' Writes a soil-nail wall displacement report from DangXXXX.TXT. Write_Book opens the file, reads
' the design-code selector and passes the open file number to Write_All_Data, which reads
' everything else: the layer table, two elevations, a reduction factor, and then the wall-top
' displacement and settlement. Finally closes the file whatever happens. Table columns are aligned
' by padding each cell with spaces equal to its width minus the text length.
Imports TXTextControl

Public Class Jkzh_2DTDDisp
    Inherits ReportWriterBase

    Private PowerBmp As New InsertBmp
    Private Const WM_PASTE As Int32 = &H302

    Public Sub WriteJiSuanShu(ByRef strPath As String, ByRef strWork As String)
        Call JSS_Title()
        Call Write_Book(strPath, strWork)
        PowerBmp = Nothing
    End Sub

    Private Sub JSS_Title()
        WriteT1("土钉墙位移计算书")
    End Sub

    Public Sub Write_Book(ByRef strPath As String, ByRef strWork As String)
        Dim strFile As String
        Dim n1 As Short
        Dim NodeNum As Integer
        strFile = strWork & "DangXXXX.TXT"
        NodeNum = FreeFile()
        FileOpen(NodeNum, strFile, OpenMode.Input)
        Try
        ' n1 picks the design-code sentence, and value 1 writes two sentences. Values without a
        ' branch write nothing.
        Input(NodeNum, n1)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        If n1 = 0 Then
            Call WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf n1 = 1 Then
            Call WriteZW("《上海基坑工程设计规程》(DBJ08-61-97)地方标准没有土钉墙设计，", False)
            Call WriteZW("因此参照国家规范《建筑基坑支护技术规程》(JGJ120-99)。", False)
        ElseIf n1 = 2 Then
            Call WriteZW("本计算依据《浙江省标准建筑基坑工程技术规程》(J10036-2000)。", False)
        ElseIf n1 = 3 Then
            Call WriteZW("本计算依据《深圳地区建筑基坑技术规程》(SJG05-96)。", False)
        ElseIf n1 = 4 Then
            Call WriteZW("本计算依据《广东省建筑基坑支护工程技术规程》(DBJ/T15-20-97)。", False)
        ElseIf n1 = 5 Then
            Call WriteZW("本计算依据《福建省标准:建筑地基基础技术规范》(征求意见稿)。", False)
        ElseIf n1 = 6 Then

            Call WriteZW("本计算依据《北京市标准:建筑基坑支护技术规程》", False)
        ElseIf n1 = 8 Then
            Call WriteZW("本计算依据《建筑基坑支护技术规程》(JGJ120-2012)。", False)
        End If
        Call WriteZWL("", True)

        ' Write_All_Data continues from the current file position, so it must run after n1 has
        ' been read.
        Call Write_All_Data(NodeNum, strPath)
        Finally
        FileClose(NodeNum)
        End Try

    End Sub

    ''' <summary>
    ''' Reads in this fixed order: the layer count, six values per layer, then Yw, KD and ZheJian,
    ''' then Tdp and Mdp. Each printed block follows its reads.
    ''' </summary>
    Private Sub Write_All_Data(ByRef nFileNum As Integer, ByRef strPath As String)

        Dim i As Short
        Dim value, value1 As String
        Dim NumOfRecord As Short, Mdp As Single
        Dim RepeatLay As Integer, RepeatLay1 As Integer
        Dim Ns As Short, Istage As Integer
        Dim StringLeng As Short, StringLeng1 As Short
        Dim Mdp1 As Single, Tdp As Single
        Dim Yw As Single, PoSong As Single
        Dim Tr As Short, NN As Integer
        Dim JieShu As Single
        Dim hInt As Single, KD As Single
        Dim KD0 As Single, N12 As Short
        Dim ND0 As Single, lzd As Single
        Dim s100 As Single, s101 As Single
        Dim s102 As Short, s103 As Single
        Dim sum As Single, su As Single
        Dim s103t As Single, s103a As Single
        Dim ID As Integer, N13 As Integer
        Dim sday As Integer, Temp10 As Single
        Dim ZheJian As Single


        '土层数据如下：
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("1.土层数据如下：", False)
        Call WriteZWL("", True)

        Dim soiltype As String
        Dim EH As Single, EV As Single, Ea1 As Single, Ea2 As Single
        Dim H As Single, Es As Single

        Dim name_x As Short, Wh_x As Short, Wes_x As Short
        Dim Wea1_x As Short, Wea2_x As Short
        Dim Wifh_x As Short

        Input(nFileNum, NumOfRecord) 'NumOfRecord = 土层总数


        Call WriteSpace(4)
        Call WriteZW("———————————————————————————————————————————", False)
        Call WriteZWL("", True)


        Call WriteSpace(4)
        ' Header of seven columns. Column 3 inserts a symbol image with empty text, so it gets the
        ' full 9 spaces.
        For i = 0 To 6

            If i = 0 Then
                value = "序号"
                Wh_x = 6
            ElseIf i = 1 Then
                value = "h(m)"
                Wh_x = 10
            ElseIf i = 2 Then
                value = "Es(MPa)"
                Wh_x = 15
            ElseIf i = 3 Then
                Call PowerBmp.InsertLaDing(strPath, 10, False)
                value = ""
                Wh_x = 9
            ElseIf i = 4 Then
                value = "ea1(kPa)"
                Wh_x = 14
            ElseIf i = 5 Then
                value = "ea2(kPa)"
                Wh_x = 14
            Else
                value = "土类型"
                Wh_x = 16
            End If


            StringLeng = value.Length
            ' For columns 2 and 4 the length is raised by 2, which trims their padding. For
            ' example, "Es(MPa)" has length 7, becomes 9, and gets 15 − 9 = 6 spaces.
            If i = 2 Or i = 4 Then StringLeng = StringLeng + 2
            Call WriteZW(value, False)
            ' Padding is written only when it is positive, so text as wide as or wider than its
            ' column gets no gap. Length counts characters, so each Chinese character counts as
            ' one.
            If (Wh_x - StringLeng) > 0 Then
                Call WriteSpace(Wh_x - StringLeng)
            End If
        Next i
        Call WriteZWL("", True)
        Call SetDefault()

        ' If the count is zero or negative, no rows are printed and no layer data is read.
        For Ns = 1 To NumOfRecord

            ' Each layer is read as soil type text, thickness, modulus, Poisson's ratio, ea1 and
            ' ea2, in that order.
            Input(nFileNum, soiltype)
            Input(nFileNum, H)
            Input(nFileNum, Es)
            Input(nFileNum, PoSong)
            Input(nFileNum, Ea1)
            Input(nFileNum, Ea2)

            Call WriteSpace(4)
            For i = 0 To 6
                If i = 0 Then
                    value = Format(Ns, "###0")
                    Wh_x = 6
                ElseIf i = 1 Then
                    value = Format(H, "###0.00")
                    Wh_x = 10
                ElseIf i = 2 Then
                    value = Format(Es, "###0.00")
                    Wh_x = 12
                ElseIf i = 3 Then
                    value = Format(PoSong, "###0.00")
                    Wh_x = 12
                ElseIf i = 4 Then
                    ' Negative pressures are printed as "----" instead of a number. The same rule
                    ' applies to ea2 below.
                    If Ea1 < 0 Then
                        value = "----"
                    Else
                        value = Format(Ea1, "###0.00")
                    End If
                    Wh_x = 12
                ElseIf i = 5 Then
                    If Ea2 < 0 Then
                        value = "----"
                    Else
                        value = Format(Ea2, "###0.00")
                    End If
                    Wh_x = 14
                Else
                    value = soiltype
                    Wh_x = 16
                End If

                StringLeng = value.Length
                Call WriteZW(value, False)
                If (Wh_x - StringLeng) > 0 Then
                    Call WriteSpace(Wh_x - StringLeng)
                End If
            Next i
            Call WriteZWL("", True)

        Next Ns

        Call WriteSpace(4)
        Call WriteZW("———————————————————————————————————————————", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("表中：h为土层厚度(m),", False)
        Call WriteZW("Es为土层压缩模量(MPa),", False)

        Call PowerBmp.InsertLaDing(strPath, 10, False)
        Call WriteZW("", False)
        Call WriteZW("为土层泊松比。", False)

        Call WriteZWL("", True)
        Call WriteSpace(4)
        ' Yw is printed as the ground elevation, KD as the pit-bottom elevation, and ZheJian as
        ' the reduction factor.
        Input(nFileNum, Yw)
        Input(nFileNum, KD)
        Input(nFileNum, ZheJian)
        value = Format(Yw, "###0.00")
        Call WriteZW("地面标高为:" & value & "m,", False)
        value = Format(KD, "###0.00")
        Call WriteZW("坑底标高为:" & value & "m，", False)
        Call WriteZW("土压力强度ea1、ea2只计算至坑底标高。", False)

        Call WriteZWL("", True)
        Call WriteSpace(4)
        value = Format(ZheJian, "###0.00")
        Call WriteZW("土压力折减系数", False)
        Call PowerBmp.InsertLaDing(strPath, 102, False)
        Call WriteZW("= " & value, False)

        Call WriteZWL("", True)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("2.土钉墙位移计算：", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("单层土的应力面积(以下公式中各项变量意义同上)：", False)
        Call WriteZWL("", True)
        Call WriteSpace(11)

        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SOILNA3.bmp", 100, 100, True, False)
        Call SetDefault()

        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("墙顶水平位移：", False)
        Call WriteZWL("", True)
        Call WriteSpace(11)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SOILNA4.bmp", 100, 100, True, False)
        Call SetDefault()

        Call WriteZWL("", True)
        Call WriteSpace(4)
        ' Both results are read here, before either is printed. Tdp follows the SOILNA4 image and
        ' Mdp follows SOILNA5. The "0" before the decimal point means 0.5 prints as "0.50".
        Input(nFileNum, Tdp) '墙顶位移
        Input(nFileNum, Mdp) '墙顶沉降
        value = Format(Tdp, "####0.00")
        Call WriteZW("          =" & value & " (mm)", False)
        Call WriteZWL("", True)
        Call WriteSpace(4)
        Call WriteZW("墙顶沉降：", False)
        Call WriteZWL("", True)
        Call WriteSpace(11)
        Call PowerBmp.Pow_InsertBmpFile(strPath & "BMP\SOILNA5.bmp", 100, 100, True, False)
        Call SetDefault()
        Call WriteZWL("", True)
        Call WriteSpace(4)
        value = Format(Mdp, "####0.00")
        Call WriteZW("          =" & value & " (mm)", False)


    End Sub

End Class
