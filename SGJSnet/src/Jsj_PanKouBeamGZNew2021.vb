' Generates the calculation report for a disc-lock beam-bottom formwork support whose poles are
' shared by beam and slab, writing headed, numbered sections into a rich-text control. The figures
' come from a sequential data file, CAL_XXXX.DAT in the work folder, read with Input in a fixed
' order. Section writers take the open file handle and consume their own entries in turn, so reads
' and calls must stay in that order. nMark_GuiFan picks the code branch, and shared fields such as
' nTimes, bln and fPoleForceMax carry values between steps.
Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Nodes.Operations
Partial Public Class Jsj_PanKouBeamGZNew2021
    Inherits ClsBK

    Dim NGk, NQk As Double

    Dim PowerBmp As New InsertBmp

    Dim yFunc As New Jsj_Function

    Dim IndexLian As Integer
    Dim NumBigPole As Integer

    Dim ComMB_Fun As New AppSlabJH
    Dim fDeadL_XiShu As Single
    Dim fLiveL_XiShu As Single
    Dim nMark_SB As Integer
    Dim bln As Boolean
    Dim blnWind As Integer
    Dim fShiGong As Single                   '施工荷载
    Dim fDuifang As Single                   '堆放荷载1(梁)
    Dim fStrengthPole, fStrengthPoleH As Single '强度等级
    Dim fPoleForceMax As Single = 0
    ''' <summary>
    ''' Slab-to-beam pole spacing ratio rounded in Write_Jing_Book and never below 1; it holds 1
    ''' until that method runs.
    ''' </summary>
    Dim nTimes As Integer = 1

    ''' <summary>
    ''' Writes the title block, then the whole body, then a closing "meets requirements" line only
    ''' when gblnOpt is set.
    ''' </summary>
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        '开始写计算书
        JSS_Title()
        Call Write_Jing_Book(strPath, strWork)
        If gblnOpt Then WriteW("盘扣式梁底模板支架计算(梁板共用立杆)满足要求！", True, True, True)

        PowerBmp = Nothing

    End Sub


    ''' <summary>
    ''' Writes the report title, shows strTestVersionBookTitle in green below it, then restores the
    ''' default style for the body.
    ''' </summary>
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            WriteT1("盘扣式梁底模板支架(梁板共用立杆)计算书", False)
            SetGreen_Color(False)
            WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub
    ''' <summary>
    ''' Opens the data file, writes each section in the order the file stores it, and closes the
    ''' file. nIndex numbers only the sections actually written.
    ''' </summary>
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim iFile, nIndex, nChoice, iKeyPole1 As Integer
        Dim dbl1, Hnd As Single
        Dim nPoleType As Integer

        Dim strCount As String

        nIndex = 1
        ' Val turns each text setting into a number. For example, a slab spacing of 1200 over a
        ' beam-direction spacing of 900 gives 1.333; adding 0.8 gives 2.133, which Int truncates
        ' to 2.
        dbl1 = Val(getdata(FindValue("盘扣式梁两侧板底纵距", ""))) / Val(getdata(FindValue("盘扣式立杆梁跨度方向间距1", "")))
        nTimes = Int(dbl1 + 0.8)

        ' A small ratio such as 0.1 gives Int(0.9) = 0, so the count is raised to 1.
        If nTimes < 1 Then
            nTimes = 1
        End If
        fDuifang = Val(getdata(FindValue("盘扣式堆放荷载", "")))
        fShiGong = Val(getdata(FindValue("盘扣式施工均布荷载标准值1", "")))
        Hnd = Val(getdata(FindValue("盘扣式脚手架搭设高度1", "")))
        nPoleType = CInt(getdata(FindValue("盘扣式标准型重型", "")))
        strCount = strWork & "CAL_XXXX.DAT"
        iFile = FreeFile()
        ' The file is read in sequence, so every Input below depends on all earlier reads having
        ' used up exactly their own entries.
        FileOpen(iFile, strCount, OpenMode.Input)
        nMark_nTypeYG = 0
        With frmTestMyControl.MyRechTxt1
            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) & "、参数信息和规范依据", False)
            nIndex = nIndex + 1
            SetDefault(False)
            ' The basic-parameters section reads the first block of the file, and the writers
            ' after it continue from where it stops.
            Call WriteBasicValue(iFile, strPath, strWork)

            ' Codes 0 and 2 keep gfImp_XiShu and set bln True; any other code forces the factor to
            ' 1.0 and bln False. Both values are then passed to the support-beam and safety-index
            ' writers.
            If nMark_GuiFan = 0 Then
                bln = True
            ElseIf nMark_GuiFan = 2 Then
                bln = True
            Else
                gfImp_XiShu = 1.0
                bln = False
            End If

            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) & "、模板面板计算", False)
            nIndex = nIndex + 1
            SetDefault(False)

            Call WriteBeamPlate(iFile, strWork, strPath)

            ' The stored choice picks the support layout; 8 adds a separate beam-bottom
            ' support-beam section after the joist section.
            Input(iFile, nChoice)

            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) & "、梁底支撑龙骨的计算", False)
            nIndex = nIndex + 1
            SetDefault(False)
            Call Cal_Beam_Down_WoodTuo(iFile, nChoice, strWork, strPath)

            If nChoice = 8 Then
                SetHead_2(False)
                .InsertLineString(Change2Num(nIndex) & "、梁底托梁计算", False)
                nIndex = nIndex + 1
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, iFile, strWork, strPath, gfImp_XiShu, bln)
            End If

            ' Both branches read two entries, which moves the file position up to the next choice
            ' flag no matter which code applies.
            SetHead_2(False)
            If nMark_GuiFan = 4 Then
                Input(iFile, iKeyPole1)
                Input(iFile, iKeyPole1)
            Else
                Input(iFile, iKeyPole1)
                Input(iFile, iKeyPole1)
                SetDefault(False)

            End If

            ' A flag of 9 adds the double channel-steel support-beam section.
            Input(iFile, nChoice)
            If nChoice = 9 Then
                SetHead_2(False)
                .InsertLineString(Change2Num(nIndex) & "、双槽钢托梁计算", False)
                nIndex = nIndex + 1
                SetDefault(False)
                WriteCaoGangTuoBeam(iFile, 2, strPath)
            End If

            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) & "、梁板共用立杆受力计算", False)
            nIndex = nIndex + 1
            SetDefault(False)
            WriteBeamSlabPoleCalculation(iFile, 2, strPath)

            SetHead_2(False)
            .InsertLineString(Change2Num(nIndex) & "、立杆稳定性计算", False)
            nIndex = nIndex + 1
            SetDefault(False)

            ' When the account check returns True, every section below is skipped, and the file is
            ' closed with its remaining entries unread.
            If Not yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then
                If nMark_GuiFan = 0 Then
                    WritePoleStability_National(iFile, 2, strPath)
                ElseIf nMark_GuiFan = 2 Then
                    WritePoleStability_2021(iFile, 2, strPath)
                Else
                    WritePoleStability(iFile, 2, strPath)
                End If

                ' Under code 2 only, diagonal-brace selection uses fPoleForceMax as it stands
                ' after the stability section, together with the erection height and the pole type
                ' read earlier.
                If nMark_GuiFan = 2 Then
                    SetHead_2(False)
                    .InsertLineString(Change2Num(nIndex) & "、支撑架斜杆设置选择", False)
                    nIndex = nIndex + 1
                    SetDefault(False)
                    ComMB_Fun.y_WriteDiagonalBraceSelect(fPoleForceMax, Hnd, nPoleType)
                End If

                SetHead_2(False)
                .InsertLineString(Change2Num(nIndex) & "、梁模板支架整体抗倾覆计算", False)
                nIndex = nIndex + 1
                SetDefault(False)
                ' Under code 0 the overturning section is always written and reads no flag first.
                ' Under the other codes a flag of 1 is needed; otherwise a note says the frame is
                ' under 8 m and needs no check.
                If nMark_GuiFan = 0 Then
                    WriteFrameStability_National(iFile, 1, strPath)

                    Input(iFile, nChoice)
                    If nChoice = 1 Then
                        SetHead_2(False)
                        .InsertLineString(Change2Num(nIndex) & "、基础承载力计算", False)
                        nIndex = nIndex + 1
                        SetDefault(False)
                        WriteBaseForce_National(iFile, strPath)
                    End If
                ElseIf nMark_GuiFan = 2 Then
                    Input(iFile, nChoice)
                    If nChoice = 1 Then
                        WriteFrameStability_2021(iFile, 1, strPath)
                    Else
                        .InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                        .InsertLineString("", False)
                    End If

                    ' A flag of 1 adds the foundation bearing section; the same flag sits in the
                    ' file under every code.
                    Input(iFile, nChoice)
                    If nChoice = 1 Then
                        SetHead_2(False)
                        .InsertLineString(Change2Num(nIndex) & "、基础承载力计算", False)
                        nIndex = nIndex + 1
                        SetDefault(False)
                        WriteBaseForce(iFile, strPath)
                    End If
                Else
                    Input(iFile, nChoice)
                    If nChoice = 1 Then
                        WriteFrameStability(iFile, 1, strPath)
                    Else
                        .InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                        .InsertLineString("", False)
                    End If

                    Input(iFile, nChoice)
                    If nChoice = 1 Then
                        SetHead_2(False)
                        .InsertLineString(Change2Num(nIndex) & "、基础承载力计算", False)
                        nIndex = nIndex + 1
                        SetDefault(False)
                        WriteBaseForce(iFile, strPath)
                    End If
                End If


                ' A flag of 1 adds the slab strength check.
                Input(iFile, nChoice)
                If nChoice = 1 Then
                    SetHead_2(False)
                    .InsertLineString(Change2Num(nIndex) & "、楼板强度的计算", False)
                    nIndex = nIndex + 1
                    SetDefault(False)
                    ComMB_Fun.y_WriteSlabQiangDu(0, iFile, strPath)
                End If

                ' The overall safety-index check always ends the report when the sections are
                ' written, using the same import factor as the earlier sections.
                SetHead_2(False)
                .InsertLineString(Change2Num(nIndex) & "、综合安全系数指标验算:", False)
                nIndex = nIndex + 1
                SetDefault(False)
                ComMB_Fun.y_WriteBetaTest(iFile, strPath, gfImp_XiShu, 1)
            End If
        End With
        ' The file is closed on both paths, whether all sections were written or the account check
        ' skipped them.
        FileClose(iFile)
    End Sub
End Class
