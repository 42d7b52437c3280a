' Writes the beam formwork support frame calculation report by reading results in sequence from
' CAL_XXXX.DAT in the work folder and adding headed sections to the rich text control on
' frmTestMyControl. WriteJiSuanShu is the entry point. Write_Jing_Book opens the file, reads three
' header values and passes the open file number to WriteBook_SH or WriteBook_ZJ, depending on the
' code-standard flag. Those methods alternate between reading integer flags and calling section
' writers that read their own data from the same file, so every Input must follow the exact order
' in which the file was written. GetYita is a separate bilinear table lookup.
Option Strict Off
Option Explicit On
Partial Public Class Jsj_SMB_High_SP
    Inherits ClsBK

    ''' <summary>
    ''' Released at the end of WriteJiSuanShu together with ComMB_Fun.
    ''' </summary>
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Supplies WriteBookFunction, which WriteBook_ZJ uses for most of its member sections.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH        '高支撑架类的公共函数

    ''' <summary>
    ''' Entry point. When gblnOpt is True, a closing line stating that the support frame meets
    ''' requirements is added after the report. Both helper fields are then set to Nothing, so this
    ''' must be the last report call on the instance: a later WriteBook_ZJ call would find ComMB_Fun
    ''' set to Nothing.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then WriteW("模板支撑架计算满足要求！", True, True, True)
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim fileN As Integer, MyStr As String
        ' Plain concatenation, so strWork must already end with a path separator; "work\" gives
        ' "work\CAL_XXXX.DAT".
        MyStr = strWork + ("CAL_XXXX.DAT")
        ' FreeFile returns an unused file number. It is passed to every reader below and closed
        ' once the chosen variant has finished.
        fileN = FreeFile()
        FileOpen(fileN, MyStr, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        Dim myRechText As MyRechTxt2
        myRechText = frmTestMyControl.MyRechTxt1

        ' The three header values are read first and in this fixed order. They are not locals, so
        ' they remain set after this method returns.
        Input(fileN, nMark_SB)
        Input(fileN, nMark_GuiFan)
        Input(fileN, n_fXishu)     '2012.8.28新增,计算书输出控制 

        ' A value of 1 writes the SH-style report and 2 writes the Zhejiang-titled one. Any other
        ' value adds nothing after the three header reads, and the file is simply closed.
        If nMark_GuiFan = 1 Then
            WriteT1("混凝土梁", False)
            WriteT1("钢管扣件式梁模板支架计算书", False)
            WriteT1("(FENBEVO-STCC油煤化工版)", False)
            ' The basic values come before the report body because both read from the same file
            ' position in turn.
            Call WriteBasicValue_SH(fileN, strPath, strWork)

            Call WriteBook_SH(fileN, strPath, strWork)


        ElseIf nMark_GuiFan = 2 Then
            WriteT1("梁模板扣件钢管高支撑架计算书(浙江)", False)

            Call WriteBasicValue(fileN, strPath, strWork)

            Call WriteBook_ZJ(fileN, strPath, strWork)
        End If


        myRechText = Nothing
        Call FileClose(fileN)
    End Sub

    ''' <summary>
    ''' Writes section three onward of the SH report. Values 6 to 9 of nMark_LG skip the clamp
    ''' anti-slip section, so every later heading and strNo is one lower. For example, nMark_LG = 7
    ''' with nMark = 1 prints 六 for pole stability with strNo "6", while nMark_LG = 2 prints 六 for
    ''' clamps, then 七 and strNo "7".
    ''' </summary>
    Public Sub WriteBook_SH(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim nMark As Integer, nMark_JiChu As Integer
        Dim nMark_Waltz As Integer, nMark_LG As Integer, nMark_HB As Integer
        Dim myRechText As MyRechTxt2
        myRechText = frmTestMyControl.MyRechTxt1

        Call SetHead_2(False)
        Call myRechText.InsertLineString("三、梁底模板面板计算", False)
        Call SetDefault(False)
        Call WriteBeamPlate_SH(nFileNum, strWork, strPath)

        ' Read only after WriteBeamPlate_SH has taken the plate data; it selects the
        ' support-member sections that follow. Values 0 to 3 and 6 to 9 get a secondary joist
        ' section, 4 gets joist plus tube sections, and 5 writes nothing here.
        Input(nFileNum, nMark_LG)
        If nMark_LG <= 3 Or nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then  '无/已设置龙骨
            Call SetHead_2(False)
            Call myRechText.InsertLineString("四、梁底支撑次龙骨的计算", False)
            Call SetDefault(False)
            Call Cal_Beam_Down_WoodTuo_SH(nFileNum, nMark_LG, strWork, strPath) '需要计算龙骨

            If nMark_LG <= 3 Then  '需要验算底部木龙骨，无/已设置龙骨
                Call SetHead_2(False)
                Call myRechText.InsertLineString("五、梁底支撑钢管计算", False)
                Call SetDefault(False)

                Call SetBlackBold(False)
                Call WriteT3("(一) 梁底支撑横向钢管计算", False)
                Call myRechText.InsertLineString("", False)
                Call SetDefault(False)
                Call WriteGang_MoreKua_SH(2, nFileNum, strWork, strPath)

                ' Read after the transverse tube writer has taken its data. A value above 1
                ' calculates the longitudinal tube with case 3; otherwise a fixed note says the
                ' tube is only constructional.
                Input(nFileNum, nMark_Waltz)
                Call SetBlackBold(False)
                Call WriteT3("(二) 梁底支撑纵向钢管计算", False)
                Call myRechText.InsertLineString("", False)
                Call SetDefault(False)
                If nMark_Waltz > 1 Then
                    Call WriteGang_MoreKua_SH(3, nFileNum, strWork, strPath)
                Else
                    Call myRechText.InsertString("梁底支撑纵向钢管只起构造作用，无需要计算。", False)
                    Call myRechText.InsertLineString("", False)
                End If
            ElseIf nMark_LG = 8 Then        '木托
                Call SetHead_2(False)
                Call myRechText.InsertLineString("五、梁底支撑钢管计算", False)
                Call SetDefault(False)
                ' strNo is set to the section number just printed, before the writer runs.
                strNo = "5"
                Call WriteTuoL_DuoKua_SH(1, nFileNum, strWork, strPath)
            ElseIf nMark_LG = 9 Then

            End If


        ElseIf nMark_LG = 4 Then          '需要计算龙骨
            Call SetHead_2(False)
            Call myRechText.InsertLineString("四、梁底支撑龙骨的计算", False)
            Call SetDefault(False)
            strNo = "4"
            Call Write_MB_ProduceA_SH(nFileNum, strWork)
            strNo = "4"
            Call WriteWood_DuoKua_SH(2, nFileNum, strWork, strPath)

            Call SetHead_2(False)
            Call myRechText.InsertLineString("五、梁底支撑钢管计算", False)
            Call SetDefault(False)

            Call SetBlackBold(False)
            Call myRechText.InsertString("(一) 梁底横向钢管计算", False)
            Call myRechText.InsertLineString("", False)
            Call SetDefault(False)
            Call WriteGang_MoreKua_SH(3, nFileNum, strWork, strPath)

            Call SetBlackBold(False)
            Call myRechText.InsertString("(二) 梁底纵向钢管计算", False)
            Call myRechText.InsertLineString("", False)
            Call SetDefault(False)
            Call WriteBeamSmallGan2(nFileNum, strWork, strPath)

        ElseIf nMark_LG = 5 Then         '需要验算底部木龙骨，需要验算钢管SHG

        End If

        Call SetHead_2(False)
        ' For 6 to 9 the clamp section is skipped, but two values are still read and discarded so
        ' that the next Input stays aligned with the file. The second read overwrites the first.
        If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
            Input(nFileNum, nMark_JiChu)
            Input(nFileNum, nMark_JiChu)
            Call myRechText.InsertLineString("", False)
            Call SetDefault(False)
        Else
            Call myRechText.InsertLineString("六、扣件抗滑移的计算", False)
            Call SetDefault(False)
            Call WriteKouJian_FF_SH(nFileNum, strPath)
        End If

        ' Only nMark = 1 writes the remaining sections in this variant; 0 and 2 add nothing
        ' further.
        Input(nFileNum, nMark)
        If nMark = 0 Then

        ElseIf nMark = 1 Then
            Call SetHead_2(False)
            If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                Call myRechText.InsertLineString("六、立杆的稳定性计算", False)
                strNo = "6"
            Else
                Call myRechText.InsertLineString("七、立杆的稳定性计算", False)
                strNo = "7"
            End If
            Call WriteSHGuiFan(nFileNum, 0, strPath)

            Call SetHead_2(False)
            If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                Call myRechText.InsertLineString("七、立杆屈曲支撑力验算", False)
                strNo = "7"
            Else
                Call myRechText.InsertLineString("八、立杆屈曲支撑力验算", False)
                strNo = "8"
            End If
            Call WriteSHStress(nFileNum, 0, strPath)

            ' This read overwrites the values discarded above. The foundation section appears only
            ' when the value is 1.
            Input(nFileNum, nMark_JiChu)
            If nMark_JiChu = 1 Then
                Call SetHead_2(False)
                If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                    Call myRechText.InsertLineString("八、基础承载力计算", False)
                    strNo = "8"
                Else
                    Call myRechText.InsertLineString("九、基础承载力计算", False)
                    strNo = "9"
                End If
                Call SetDefault(False)
                Call WriteBaseForce(nFileNum, strPath)
            End If

            ' The overall stability section for an independent single beam frame is written only
            ' when nMark_HB is 0. Nothing else is read after this.
            Input(nFileNum, nMark_HB)
            If nMark_HB = 0 Then
                Call SetHead_2(False)
                If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                    Call myRechText.InsertLineString("九、独立单梁模架整体稳定验算", False)
                    strNo = "9"
                Else
                    Call myRechText.InsertLineString("十、独立单梁模架整体稳定验算", False)
                    strNo = "10"
                End If
                Call SetDefault(False)
                Call WriteFrameStability_SH(nFileNum, 2, strPath)
            End If

        ElseIf nMark = 2 Then

        End If

        myRechText = Nothing
    End Sub

    ''' <summary>
    ''' Follows the same read-then-write pattern as WriteBook_SH, but numbers sections from 一 and
    ''' does not set strNo. Most member sections go to ComMB_Fun.WriteBookFunction with a case
    ''' number of 1, 3, 10 or 11. It must run inside WriteJiSuanShu, before that method sets
    ''' ComMB_Fun to Nothing.
    ''' </summary>
    Public Sub WriteBook_ZJ(ByVal nFileNum As Integer, ByVal strPath As String, ByVal strWork As String)
        Dim nMark As Integer, nMark_JiChu As Integer
        Dim nMark_Waltz As Integer, nMark_LG As Integer
        Dim myRechText As MyRechTxt2
        Dim fPinJiNum As Single

        myRechText = frmTestMyControl.MyRechTxt1

        Call SetHead_2(False)
        Call myRechText.InsertLineString("一、模板面板计算", False)
        Call SetDefault(False)
        Call WriteBeamPlate(nFileNum, strWork, strPath)

        ' Same selection as the SH variant, except that 5 has its own transverse and longitudinal
        ' sections here and 9 gets a carrying beam section.
        Input(nFileNum, nMark_LG)
        If nMark_LG <= 3 Or nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then  '无/已设置龙骨
            Call SetHead_2(False)
            Call myRechText.InsertLineString("二、梁底支撑龙骨的计算", False)
            Call SetDefault(False)
            Call Cal_Beam_Down_WoodTuo(nFileNum, nMark_LG, strWork, strPath) '需要计算龙骨

            If nMark_LG <= 3 Then  '需要验算底部木龙骨，无/已设置龙骨
                Call SetHead_2(False)
                Call myRechText.InsertLineString("三、梁底支撑钢管计算", False)
                Call SetDefault(False)

                Call SetBlackBold(False)
                Call WriteT3("(一) 梁底支撑横向钢管计算", False)
                Call myRechText.InsertLineString("", False)
                Call SetDefault(False)
                ' WriteBookFunction reads its data from the same open file, so the following Input
                ' sees whatever comes after that section's data.
                Call ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, 1, False)
                Input(nFileNum, nMark_Waltz)
                Call SetBlackBold(False)
                Call WriteT3("(二) 梁底支撑纵向钢管计算", False)
                Call myRechText.InsertLineString("", False)
                Call SetDefault(False)
                If nMark_Waltz > 1 Then
                    Call ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, 1, False)
                Else
                    Call myRechText.InsertString("梁底支撑纵向钢管只起构造作用，无需要计算。", False)
                    Call myRechText.InsertLineString("", False)
                End If
            ElseIf nMark_LG = 8 Then        '木托
                Call SetHead_2(False)
                Call myRechText.InsertLineString("三、托梁的计算", False)
                Call SetDefault(False)
                Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)

            ElseIf nMark_LG = 9 Then
                Call SetHead_2(False)
                Call myRechText.InsertLineString("三、托梁的计算", False)
                Call SetDefault(False)

                ' Per the printed note, this is the ratio of carrying beam spacing to upper joist
                ' spacing. The note appears only when the value differs from 1; for example, 1.5
                ' prints "1.50倍". The data then goes to case 1, as for nMark_LG = 8.
                Input(nFileNum, fPinJiNum)
                If fPinJiNum <> 1 Then
                    Call myRechText.InsertString("考虑到托梁距离是上层龙骨距离的", False)
                    Call myRechText.InsertString(Format(fPinJiNum, "###0.00") + "倍，作用于托梁的集中力需要乘以此倍数。", False)
                    Call myRechText.InsertLineString("", False)
                End If

                Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1, False)
            End If


        ElseIf nMark_LG = 4 Then          '需要计算龙骨
            Call SetHead_2(False)
            Call myRechText.InsertLineString("二、梁底支撑龙骨的计算", False)
            Call SetDefault(False)
            Call Write_MB_ProduceA(nFileNum, strWork)
            Call ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, 1, False)

            Call SetHead_2(False)
            Call myRechText.InsertLineString("三、梁底支撑钢管计算", False)
            Call SetDefault(False)

            Call SetBlackBold(False)
            Call myRechText.InsertString("(一) 梁底横向钢管计算", False)
            Call myRechText.InsertLineString("", False)
            Call SetDefault(False)
            Call ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, 1, False)

            Call SetBlackBold(False)
            Call myRechText.InsertString("(二) 梁底纵向钢管计算", False)
            Call myRechText.InsertLineString("", False)
            Call SetDefault(False)
            Call WriteBeamSmallGan2(nFileNum, strWork, strPath)

        ElseIf nMark_LG = 5 Then         '需要验算底部木龙骨，需要验算钢管SHG
            Call SetHead_2(False)
            Call myRechText.InsertLineString("二、梁底横向钢管计算", False)
            Call SetDefault(False)
            Call Write_MB_ProduceA(nFileNum, strWork)
            Call ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, 1, False)

            ' For nMark_LG = 5, a value above 1 sends the longitudinal tube to case 11. Otherwise
            ' WriteBeamSmallGan2 writes it, instead of the constructional note used in the earlier
            ' branch.
            Input(nFileNum, nMark_Waltz)

            Call SetHead_2(False)
            Call myRechText.InsertLineString("三、梁底纵向钢管计算", False)
            Call SetDefault(False)
            If nMark_Waltz > 1 Then
                Call ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, 1, False)
            Else
                Call WriteBeamSmallGan2(nFileNum, strWork, strPath)
            End If
        End If

        Call SetHead_2(False)
        If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
            ' As in the SH variant, two values are read and discarded to keep the file aligned
            ' when the clamp section is skipped.
            Input(nFileNum, nMark_JiChu)
            Input(nFileNum, nMark_JiChu)
            Call myRechText.InsertLineString("", False)
            Call SetDefault(False)
        Else
            Call myRechText.InsertLineString("四、扣件抗滑移的计算", False)
            Call SetDefault(False)
            Call WriteKouJian_FF(nFileNum, strPath)
        End If

        ' A value of 1 uses WriteSHGuiFan followed by a frame stability section. A value of 2 uses
        ' WriteZheJiangGuiFan with no frame stability section, so its foundation heading is one
        ' number lower. A value of 0 writes nothing further.
        Input(nFileNum, nMark)
        If nMark = 0 Then

        ElseIf nMark = 1 Then
            Call SetHead_2(False)
            If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                Call myRechText.InsertLineString("四、立杆的稳定性计算", False)
            Else
                Call myRechText.InsertLineString("五、立杆的稳定性计算", False)
            End If

            Call SetDefault(False)
            Call WriteSHGuiFan(nFileNum, 0, strPath)

            Call SetHead_2(False)
            If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                Call myRechText.InsertLineString("五、模板支架整体稳定性计算", False)
            Else
                Call myRechText.InsertLineString("六、模板支架整体稳定性计算", False)
            End If

            Call SetDefault(False)
            Call WriteFrameStability(nFileNum, 2, strPath)

            Input(nFileNum, nMark_JiChu)
            If nMark_JiChu = 1 Then
                Call SetHead_2(False)
                If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                    Call myRechText.InsertLineString("六、基础承载力计算", False)
                Else
                    Call myRechText.InsertLineString("七、基础承载力计算", False)
                End If

                Call SetDefault(False)
                Call WriteBaseForce(nFileNum, strPath)
            End If

        ElseIf nMark = 2 Then
            Call SetHead_2(False)
            If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                Call myRechText.InsertLineString("四、立杆的稳定性计算", False)
            Else
                Call myRechText.InsertLineString("五、立杆的稳定性计算", False)
            End If

            Call SetDefault(False)
            Call WriteZheJiangGuiFan(nFileNum, 0, strPath)

            Input(nFileNum, nMark_JiChu)
            If nMark_JiChu = 1 Then
                Call SetHead_2(False)
                If nMark_LG = 6 Or nMark_LG = 7 Or nMark_LG = 8 Or nMark_LG = 9 Then
                    Call myRechText.InsertLineString("五、基础承载力计算", False)
                Else
                    Call myRechText.InsertLineString("六、基础承载力计算", False)
                End If

                Call SetDefault(False)
                Call WriteBaseForce(nFileNum, strPath)
            End If
        End If


        myRechText = Nothing
    End Sub

    Dim f_Njmax As Single = 0
    ''' <summary>
    ''' Bilinear interpolation in a 6-by-4 table. Columns are keyed by fR at 1, 2, 4 and 6; rows are
    ''' keyed by fFai from 0.1 to 0.6 in steps of 0.1. The method interpolates along fR in both
    ''' bracketing rows, then along fFai. Above 6 or 0.6 the last band is extended linearly rather
    ''' than clamped, so fR = 8 applies a factor of 2 to the 4-to-6 slope.
    ''' </summary>
    Private Function GetYita(ByVal fR As Single, ByVal fFai As Single) As Double
        Dim fR_1 As Single, fR_2 As Single, fFai_1 As Single, fFai_2 As Single
        Dim fYita_11 As Single, fYita_12 As Single, fYita_21 As Single, fYita_22 As Single, fYita_1 As Double, fYita_2 As Double
        ' Stored row by row: the entry for (row, column) is at column + row * 4. Each row is one
        ' fFai value and each column one fR value.
        Dim aYita() As Single = {1, 1, 1, 1,
                                0.85, 0.9, 0.93, 0.97,
                                0.66, 0.75, 0.8, 0.85,
                                0.5, 0.6, 0.67, 0.73,
                                0.33, 0.45, 0.53, 0.62,
                                0.15, 0.3, 0.4, 0.5}
        Dim fX1 As Double, fX2 As Double, fY1 As Double, fY2 As Double, fX As Double, fY As Double
        Dim nRow_11 As Integer, nRow_12 As Integer, nRow_21 As Integer, nRow_22 As Integer


        If fR <= 1 Then
            ' In VB this compares fR_2 with 1 and assigns the Boolean result to fR_1. fR_2 is
            ' still 0, so fR_1 also becomes 0. Because the two are equal, the fR interpolation is
            ' skipped and column 0 is used directly; for example, fR = 0.5 reads the fR = 1
            ' column.
            fR_1 = fR_2 = 1
            nRow_11 = 0
            nRow_12 = 0
        ElseIf fR <= 2 Then
            fR_1 = 1
            fR_2 = 2
            nRow_11 = 0
            nRow_12 = 1
        ElseIf fR <= 4 Then
            fR_1 = 2
            fR_2 = 4
            nRow_11 = 1
            nRow_12 = 2
        Else
            fR_1 = 4
            fR_2 = 6
            nRow_11 = 2
            nRow_12 = 3
        End If

        If fFai <= 0.1 Then
            ' Same behaviour as the fR case: both values stay 0, so row 0 is used with no fFai
            ' interpolation.
            fFai_1 = fFai_2 = 0.1
            nRow_21 = 0
            nRow_22 = 0
        ElseIf fFai <= 0.2 Then
            fFai_1 = 0.1
            fFai_2 = 0.2
            nRow_21 = 0
            nRow_22 = 1
        ElseIf fFai <= 0.3 Then
            fFai_1 = 0.2
            fFai_2 = 0.3
            nRow_21 = 1
            nRow_22 = 2
        ElseIf fFai <= 0.4 Then
            fFai_1 = 0.3
            fFai_2 = 0.4
            nRow_21 = 2
            nRow_22 = 3
        ElseIf fFai <= 0.5 Then
            fFai_1 = 0.4
            fFai_2 = 0.5
            nRow_21 = 3
            nRow_22 = 4
        Else
            fFai_1 = 0.5
            fFai_2 = 0.6
            nRow_21 = 4
            nRow_22 = 5
        End If

        ' fYita_11 and fYita_12 come from the lower fFai row, fYita_21 and fYita_22 from the upper
        ' row. For fR = 3 and fFai = 0.25, columns 1 and 2 with rows 1 and 2 give 0.9, 0.93, 0.75
        ' and 0.8.
        fYita_11 = aYita(nRow_11 + nRow_21 * 4)
        fYita_12 = aYita(nRow_12 + nRow_21 * 4)
        fYita_21 = aYita(nRow_11 + nRow_22 * 4)
        fYita_22 = aYita(nRow_12 + nRow_22 * 4)

        fX1 = fR_1
        fX2 = fR_2
        fY1 = fFai_1
        fY2 = fFai_2
        fX = fR
        fY = fFai

        ' The two are equal only in the fR <= 1 case, where both are 0; this check avoids dividing
        ' by zero.
        If fX2 = fX1 Then
            fYita_1 = fYita_11
            fYita_2 = fYita_21
        Else
            ' Continuing the example: fYita_1 = 0.9 + 0.03 * (3 - 2) / 2 = 0.915 and fYita_2 =
            ' 0.75 + 0.05 * 0.5 = 0.775.
            fYita_1 = fYita_11 + (fYita_12 - fYita_11) * (fX - fX1) / (fX2 - fX1)
            fYita_2 = fYita_21 + (fYita_22 - fYita_21) * (fX - fX1) / (fX2 - fX1)
        End If

        If fY2 = fY1 Then
            GetYita = fYita_1
        Else
            ' Example result: 0.915 + (0.775 - 0.915) * 0.05 / 0.1 = 0.845. The inputs and corner
            ' values are Single, so the Double result carries Single rounding.
            GetYita = fYita_1 + (fYita_2 - fYita_1) * (fY - fY1) / (fY2 - fY1)
        End If


    End Function

End Class
