' Writes a calculation report for a disc-lock beam-bottom formwork support into the shared
' rich-text control, section by section. WriteJiSuanShu is the entry point: it writes the title,
' then runs Write_Jing_Book. Write_Jing_Book takes a few user parameters from the form's value
' store and reads the results file CAL_XXXX.DAT from the work folder in sequence. Integer flags
' read from that file decide which optional sections appear, and nMark_GuiFan chooses which
' variant of the stability, overturning and foundation sections is written. Each section writer
' consumes its own records from the open file, so the calls must run in the order the file was
' written.
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Math
Imports TXTextControl
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Partial Public Class Jsj_PanKouBeamNew2021
Inherits ClsBK
    Private NGk As Double
    Private NQk As Double
    Private PowerBmp As New InsertBmp
    Private yFunc As New Jsj_Function
    Private IndexLian As Integer
    Private NumBigPole As Integer
    Private ComMB_Fun As New AppSlabJH
    Private fDeadL_XiShu As Single
    Private fLiveL_XiShu As Single
    Private nMark_SB As Integer
    Private bln As Boolean
    Private blnWind As Integer
    Private fShiGong As Single '施工荷载
    Private fDuifang As Single '堆放荷载
    Private fStrengthPole As Single '强度
    Private fStrengthPoleH As Single '强度
    ''' <summary>
    ''' Starts at 0 and is passed to the diagonal brace selection only after the pole stability
    ''' section has been written.
    ''' </summary>
    Private fPoleForceMax As Single = 0
    '************************************************************************************************************
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        JSS_Title()
        Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then Me.WriteW("盘扣式梁底模板支架计算满足要求！", True, True, True)
        ' Drops the reference to the bitmap helper once the whole report has been written.
        PowerBmp = Nothing
    End Sub
    '************************************************************************************************************
    Private Sub JSS_Title()
        With frmTestMyControl.MyRechTxt1
            WriteT1("盘扣式梁底模板支架计算书", False)
            SetGreen_Color(False)
            Me.WriteS_U_D(strTestVersionBookTitle, True, False)
            SetDefault(False)
        End With
    End Sub
    '***************************************************************************************************************
    Private Function yyFuncTestAccount() As Boolean
        yyFuncTestAccount = False
        If MdiMain.blnTestCloudAccount = True Then
            SetGreen_Color(False)
            Me.WriteS_U_D("本计算书由试用版软件生成，若想生成完整计算书，请使用正式版软件！", True, False)
            SetDefault(False)
            yyFuncTestAccount = True
        End If
    End Function
    '*******************************************************************************************************
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim j, k, mm As Integer
        ' Running section number. It is incremented only after a heading is written, so skipped
        ' optional sections leave no gap. For example, when k is not 8 the tray beam section is
        ' skipped, so the double channel heading becomes number 4 rather than 5.
        Dim index As Integer = 1
        fDuifang = Val(getdata(FindValue("盘扣式堆放荷载", "")))
        fShiGong = Val(getdata(FindValue("盘扣式施工均布荷载标准值1", "")))
        Dim PoleHei As Single = Val(getdata(FindValue("盘扣式脚手架搭设高度1", "")))
        Dim GuiNorm As Integer = getdata(FindValue("盘扣式标准型重型", ""))
        ' strWork is joined directly to the file name, so it must already end with a path
        ' separator to form a valid path.
        Dim DTFilenames$ = strWork + "CAL_XXXX.DAT"
        j = FreeFile()
        FileOpen(j, DTFilenames$, OpenMode.Input)
        nMark_nTypeYG = 0
        With frmTestMyControl.MyRechTxt1
            '******************************************************************************************************
            SetHead_2(False)
            .InsertLineString(Change2Num(index) & "、参数信息和规范依据", False)
            index = index + 1
            SetDefault(False)
            WriteBasicValue(j, strPath, strWork)
            ' This test runs after WriteBasicValue. Values 0 and 2 keep the current gfImp_XiShu
            ' and set bln True; any other value forces the factor to 1 and bln to False. The
            ' factor later reaches the tray beam and safety factor writers, and bln reaches only
            ' the tray beam writer.
            If nMark_GuiFan = 0 Then
                bln = True
            ElseIf nMark_GuiFan = 2 Then
                bln = True
            Else
                gfImp_XiShu = 1
                bln = False
            End If
            SetHead_2(False)
            .InsertLineString(Change2Num(index) & "、模板面板计算", False)
            index = index + 1
            SetDefault(False)
            WriteBeamPlate(j, strWork, strPath)
            '******************************************************************************************************
            Input(j, k)
            SetHead_2(False)
            .InsertLineString(Change2Num(index) & "、梁底支撑龙骨的计算", False)
            index = index + 1
            SetDefault(False)
            Cal_Beam_Down_WoodTuo(j, k, strWork, strPath)
            If k = 8 Then
                SetHead_2(False)
                .InsertLineString(Change2Num(index) & "、梁底托梁计算", False)
                index = index + 1
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, j, strWork, strPath, gfImp_XiShu, bln)
            End If
            '******************************************************************************************************
            SetHead_2(False)
            ' Two records are read into mm and discarded on either branch, which keeps the file
            ' position aligned with the flag read next.
            If nMark_GuiFan = 4 Then
                Input(j, mm)
                Input(j, mm)
            Else
                Input(j, mm)
                Input(j, mm)
                SetDefault(False)
            End If
            '******************************************************************************************************
            Input(j, k)
            If (k = 9 Or k = 10) Then
                SetHead_2(False)
                .InsertLineString(Change2Num(index) & "、双槽钢托梁计算", False)
                index = index + 1
                SetDefault(False)
                WriteCaoGangTuoBeam(j, 2, strPath)
            End If
            '立杆稳定性验算
            SetHead_2(False)
            .InsertLineString(Change2Num(index) & "、立杆稳定性计算", False)
            index = index + 1
            SetDefault(False)
            '******************************************************************************************************
            If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) = True Then
            Else
                If nMark_GuiFan = 0 Then
                    WritePoleStability_National(j, 2, strPath)
                ElseIf nMark_GuiFan = 2 Then
                    WritePoleStability_2021(j, 1, strPath)
                Else
                    WritePoleStability(j, 2, strPath)
                End If
                '2、稳定性整理成图集查表 按照《盘扣式脚手架参数表》
                SetHead_2(False)
                .InsertLineString(Change2Num(index) & "、支撑架斜杆设置选择", False)
                index = index + 1
                SetDefault(False)
                ComMB_Fun.y_WriteDiagonalBraceSelect(fPoleForceMax, PoleHei, GuiNorm)
                '******************************************************************************************************
                SetHead_2(False)
                .InsertLineString(Change2Num(index) & "、梁模板支架整体抗倾覆计算", False)
                index = index + 1
                SetDefault(False)
                ' Under value 0 the overturning section is always written, and the next flag only
                ' controls the foundation section. The other values first read a flag for
                ' overturning, writing a note about a frame height below 8 m when it is not 1.
                ' They then read a second flag for the foundation section.
                If nMark_GuiFan = 0 Then
                    '国标方法
                    WriteFrameStability_National(j, 1, strPath)
                    Input(j, k)
                    If k = 1 Then
                        SetHead_2(False)
                        .InsertLineString(Change2Num(index) & "、基础承载力计算", False)
                        index = index + 1
                        SetDefault(False)
                        WriteBaseForce_National(j, strPath)
                    End If
                ElseIf nMark_GuiFan = 2 Then
                    Input(j, k)
                    If k = 1 Then
                        WriteFrameStability_2021(j, 1, strPath)
                    Else
                        .InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                        .InsertLineString("", False)
                    End If
                    Input(j, k)
                    If k = 1 Then
                        SetHead_2(False)
                        .InsertLineString(Change2Num(index) & "、基础承载力计算", False)
                        index = index + 1
                        SetDefault(False)
                        WriteBaseForce(j, strPath)
                    End If
                Else
                    Input(j, k)
                    If k = 1 Then
                        WriteFrameStability(j, 1, strPath)
                    Else
                        .InsertLineString("盘扣式模板支架架体高度小于8m，依据规范不需要进行整体抗倾覆验算。", False)
                        .InsertLineString("", False)
                    End If
                    Input(j, k)
                    If k = 1 Then
                        SetHead_2(False)
                        .InsertLineString(Change2Num(index) & "、基础承载力计算", False)
                        index = index + 1
                        SetDefault(False)
                        WriteBaseForce(j, strPath)
                    End If
                End If
                '******************************************************************************************************
                Input(j, k)
                If k = 1 Then
                    SetHead_2(False)
                    .InsertLineString(Change2Num(index) & "、楼板强度的计算", False)
                    index = index + 1
                    SetDefault(False)
                    ComMB_Fun.y_WriteSlabQiangDu(0, j, strPath)
                End If
                SetHead_2(False)
                .InsertLineString(Change2Num(index) & "、综合安全系数指标验算:", False)
                index = index + 1
                SetDefault(False)
                ComMB_Fun.y_WriteBetaTest(j, strPath, gfImp_XiShu, 1)
            End If
        End With
        ' Reached on both paths, including the trial account one, so the results file is closed in
        ' every case.
        FileClose(j)
    End Sub
End Class
