' Builds a calculation book for a beam formwork support frame of fastener-joined steel tubes with
' poles shared between beam and slab. It reads a sequential result file and writes numbered
' sections into a rich text document. WriteJiSuanShu is the entry point: it runs Write_Jing_Book,
' which opens CAL_XXXX.DAT in the work folder and reads header flags. It then alternates between
' inserting a heading and passing the open file number to a section writer that reads its own
' records. The file is read strictly in order, so each branch decides which values are read next
' and must match the layout of the file.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Drawing.Text
Imports DevExpress.XtraLayout
Imports System.Data.SqlClient
Imports Xceed.Words
Imports Xceed.Document.NET
Imports System.Data.OleDb
Partial Public Class Jsj_SMB_High_BeamGZ
    Inherits ClsBK
    ''' <summary>
    ''' Released to Nothing in WriteJiSuanShu once the book is finished.
    ''' </summary>
    Dim PowerBmp As New InsertBmp '2010.4改造 求最大静载和最大动载用*********************
    ''' <summary>
    ''' Shared writer for the numbered calculation parts (codes 1, 3, 9, 10 and 11) and the final
    ''' safety factor check; it is set to Nothing at the end of WriteJiSuanShu, so it must not be
    ''' used after that.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH
    Dim fDeadL_XiShu As Single
    Dim fLiveL_XiShu As Single
    ''' <summary>
    ''' Filled from the first value of the result file.
    ''' </summary>
    Dim nMark_SB As Integer
    ''' <summary>
    ''' Defaults to 1.0 but is always overwritten by the third value of the file in Write_Jing_Book
    ''' before it is used.
    ''' </summary>
    Dim n_fXishu As Single = 1.0
    ''' <summary>
    ''' Passed with gfImp_XiShu to every WriteBookFunction call; set from the caller in
    ''' Write_Book_Part and from the code-selection flag in Write_Jing_Book.
    ''' </summary>
    Dim bln As Boolean
    ''' <summary>
    ''' Read from the file just before the shared-pole section; reading it keeps the file position
    ''' aligned even though it is not used in this method.
    ''' </summary>
    Dim nMark_wind As Integer
    '2012.05.14增加
    Private fShiGong, fDuifang As Single
    '2013
    Private nnTimes As Integer = 1
    ''' <summary>
    ''' Has an empty body, so calling it writes nothing.
    ''' </summary>
    Public Sub Write_Book_Com(ByVal nFileNum As Integer, ByVal strPath As String, ByVal nMM As Integer)
    End Sub
    '曾加接口
    Public Sub Write_Book_Part(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String, ByVal nMM As Integer, ByVal mbln As Boolean)
        ' Keeps the caller's flag so that codes 4 and 5 pass it on; they also pass the current
        ' global gfImp_XiShu rather than reading it from a file.
        bln = mbln
        '碗扣式板
        If nMM = 1 Then
            WriteSlabPlate(nFileNum, strWork, strPath)
        ElseIf nMM = 2 Then
            WriteSlabWood(nFileNum, strWork, strPath)
        ElseIf nMM = 3 Then
            WriteSlabGang0(nFileNum, strPath)
        ElseIf nMM = 4 Then
            ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nMM = 5 Then
            ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath, gfImp_XiShu, bln)
        ElseIf nMM = 6 Then
            WriteKouJian_FF(nFileNum, strPath)
        End If
    End Sub
    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)
        ' The whole book is written first; the closing sentence is added only when gblnOpt is
        ' True.
        Call Write_Jing_Book(strPath, strWork)
        If gblnOpt = True Then
            WriteW("梁模板扣件钢管支撑架(梁板共用立杆)计算满足要求！", True, True, True)
        End If
        ' Both helpers are released here, so this must be the last call on the instance; a later
        ' Write_Jing_Book or Write_Book_Part with nMM 4 or 5 would find ComMB_Fun set to Nothing.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub
    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim BB As Single
        Dim N As Integer
        Dim nIndex As Integer
        Dim FileName As String
        Dim nFileNum As Integer, i As Integer
        Dim Doc As MyRechTxt2
        Dim nType_FRAME As Integer
        Dim buw As Single
        ' Ratio of two user parameters, rounded up when its fractional part is at least 0.2. For
        ' example, 1.5 gives Int(2.3) = 2, while 1.1 gives Int(1.9) = 1.
        buw = Val(getdata(FindValue("扣式板底纵距", ""))) / Val(getdata(FindValue("立柱梁跨度方向间距2", "")))
        ' A zero divisor makes the ratio infinite or NaN; it is reset to 0, which the clamp below
        ' turns into 1.
        If Single.IsInfinity(buw) Or Single.IsNaN(buw) Then buw = 0
        nnTimes = Int(buw + 0.8)
        ' Ratios below 0.2, such as 0.1, give Int(0.9) = 0, so nnTimes is held to at least 1.
        If nnTimes < 1 Then
            nnTimes = 1
        End If
        fDuifang = Val(getdata(FindValue("堆放荷载标准值", "")))
        i = 1
        FileName = strWork & "CAL_XXXX.DAT"
        ' FreeFile supplies an unused file number; the label Err_H1 closes the file on both the
        ' normal path and the early exit.
        nFileNum = FreeFile()
        FileOpen(nFileNum, FileName, OpenMode.Input)
        ' The shared flag is reset to 0 for each book before any section writer runs.
        nMark_nTypeYG = 0
        Doc = frmTestMyControl.MyRechTxt1
        ' The first three values of the file are, in order, the nMark_SB flag, the code-selection
        ' flag and a factor.
        Input(nFileNum, nMark_SB)
        Input(nFileNum, nMark_GuiFan)
        Input(nFileNum, n_fXishu)
        ' Only code values 7, 8 and 9 use the factor from the file and set bln True. All other
        ' values force the factor to 1 and bln to False, so later parts see a neutral factor.
        If nMark_GuiFan = 7 Or nMark_GuiFan = 8 Or nMark_GuiFan = 9 Then
            gfImp_XiShu = n_fXishu
            bln = True
        Else
            gfImp_XiShu = 1
            bln = False
        End If
        ' When the code-selection flag is 4, the main title is left out; the rest of the book is
        ' still written.
        If nMark_GuiFan = 4 Then
        Else
            WriteT1("梁模板扣件钢管支撑架(梁板共用立杆)计算书", False)
        End If
        SetGreen_Color(False)
        WriteS_U_D(strTestVersionBookTitle, True, False)
        SetDefault(False)
        SetHead_2(False)
        ' i numbers the sections through Change2Num and grows only when a heading is written, so
        ' skipped sections leave no gaps in the numbering.
        Doc.InsertLineString(Change2Num(i) & "、参数信息和规范依据", False)
        i = i + 1
        SetDefault(False)
        WriteBasicValue(nFileNum, strPath, strWork)
        SetHead_2(False)
        Doc.InsertLineString(Change2Num(i) & "、模板面板计算", False)
        i = i + 1
        SetDefault(False)
        WriteBeamPlate(nFileNum, strWork, strPath)
        ' The frame type read here chooses which support-member sections follow. Types outside 1–9
        ' write none of them and read nothing more until the sliding check.
        Input(nFileNum, nType_FRAME)
        ' Types up to 3 and types 6 to 9 share the joist section. After it, types up to 3 add
        ' transverse and longitudinal tube parts, 8 and 9 add a support-beam part, and 6 and 7 add
        ' nothing more.
        If nType_FRAME <= 3 Or nType_FRAME = 6 Or nType_FRAME = 7 Or nType_FRAME = 8 Or nType_FRAME = 9 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、梁底支撑龙骨的计算", False)
            i = i + 1
            SetDefault(False)
            Cal_Beam_Down_WoodTuo(nFileNum, nType_FRAME, strWork, strPath)
            '梁底支撑钢管计算
            If nType_FRAME <= 3 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、梁底支撑钢管计算", False)
                i = i + 1
                SetDefault(False)
                SetBlackBold(False)
                WriteT2("(一) 梁底支撑横向钢管计算", False)
                Doc.InsertLineString("", False)
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                ' N is read after part 10 has used its records. A value above 1 leads to a full
                ' longitudinal tube part; otherwise only a note is written and no further records
                ' are read for that part.
                Input(nFileNum, N)
                SetBlackBold(False)
                WriteT2("(二) 梁底支撑纵向钢管计算", False)
                Doc.InsertLineString("", False)
                SetDefault(False)
                If N > 1 Then
                    ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, gfImp_XiShu, bln)
                Else
                    Doc.InsertString("梁底支撑纵向钢管只起构造作用，无需要计算。", False)
                    Doc.InsertLineString("", False)
                End If

            ElseIf nType_FRAME = 8 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、托梁的计算", False)
                i = i + 1
                SetDefault(False)
                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            ElseIf nType_FRAME = 9 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、托梁的计算", False)
                i = i + 1
                SetDefault(False)
                Input(nFileNum, BB) '托梁集中荷载倍数系数
                ' The multiplier is explained in the text only when it differs from 1; part 1 runs
                ' in both cases.
                If BB <> 1 Then
                    Doc.InsertString("考虑到托梁距离是上层龙骨距离的", False)
                    Doc.InsertString(Format(BB, "###0.00") & "倍，作用于托梁的集中力需要乘以此倍数。", False)
                    Doc.InsertLineString("", False)
                End If

                ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            End If
        ElseIf nType_FRAME = 4 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、梁底支撑龙骨的计算", False)
            i = i + 1
            SetDefault(False)
            ' Type 4 always writes both the joist and the tube parts without any extra flag from
            ' the file.
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(3, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、梁底支撑钢管计算", False)
            i = i + 1
            SetDefault(False)
            SetBlackBold(False)
            Doc.InsertString("(一) 梁底横向钢管计算", False)
            Doc.InsertLineString("", False)
            SetDefault(False)
            ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            SetBlackBold(False)
            Doc.InsertString("(二) 梁底纵向钢管计算", False)
            Doc.InsertLineString("", False)
            SetDefault(False)
            WriteBeamSmallGan2(nFileNum, strWork, strPath)
        ElseIf nType_FRAME = 5 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、梁底横向钢管计算", False)
            i = i + 1
            SetDefault(False)
            Write_MB_ProduceA(nFileNum, strWork)
            ComMB_Fun.WriteBookFunction(10, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Input(nFileNum, N)
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、梁底纵向钢管计算", False)
            i = i + 1
            SetDefault(False)
            ' Unlike the type 1 to 3 path, a value of N of 1 or less still runs a writer,
            ' WriteBeamSmallGan2, instead of a plain note.
            If N > 1 Then
                ComMB_Fun.WriteBookFunction(11, nFileNum, strWork, strPath, gfImp_XiShu, bln)
            Else
                WriteBeamSmallGan2(nFileNum, strWork, strPath)
            End If
        End If
        '抗滑移的计算
        SetHead_2(False)
        ' When the code-selection flag is 4, or the frame type is 6 to 9, the sliding check is not
        ' written. Two values are still read and thrown away so the next Input lands on the wind
        ' flag.
        If nMark_GuiFan = 4 Then
            Input(nFileNum, nIndex)
            Input(nFileNum, nIndex)
        ElseIf nType_FRAME = 6 Or nType_FRAME = 7 Or nType_FRAME = 8 Or nType_FRAME = 9 Then
            Input(nFileNum, nIndex)
            Input(nFileNum, nIndex)
            Doc.InsertLineString("", False)
            SetDefault(False)
        Else
            Doc.InsertLineString(Change2Num(i) & "、扣件抗滑移的计算", False)
            i = i + 1
            SetDefault(False)
            WriteKouJian_FF(nFileNum, strPath)
        End If
        Input(nFileNum, nMark_wind)
        '2012.03.27
        SetHead_2(False)
        Doc.InsertLineString(Change2Num(i) & "、梁板共用立杆受力计算", False)
        i = i + 1
        SetDefault(False)
        WriteBeamSlabPoleCalculation(nFileNum, 2, strPath)
        ' For test or cloud-test accounts, when the check returns True, the jump skips every
        ' remaining section and the safety factor check but still closes the file.
        If yFuncTestAccount(MdiMain.blnTestCloudAccount Or MdiMain.blnTestAccount, strTestVersionBookEnd) Then GoTo Err_H1
        ' nIndex selects the pole stability method from 0 to 9; any other value writes no
        ' stability section and reads no foundation flag. Each branch then reuses nType_FRAME as a
        ' flag, where 1 adds the foundation bearing section.
        Input(nFileNum, nIndex)
        If nIndex = 0 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WritePoleStability(nFileNum, 2, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        ElseIf nIndex = 1 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            ' This branch writes three sections in a row: stability, overturning and foundation
            ' deformation. Each is numbered in turn before the foundation flag is read.
            WriteShangHaiGuiFan_1(nFileNum, 0, strPath)
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、支撑架抗倾覆计算", False)
            i = i + 1
            SetDefault(False)
            WriteShangHaiGuiFan_2(nFileNum, 0, strPath)
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、基础变形计算", False)
            i = i + 1
            SetDefault(False)
            WriteShangHaiGuiFan_3(nFileNum, 0, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        ElseIf nIndex = 2 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WriteZheJiangGuiFan(nFileNum, 0, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        ElseIf nIndex = 3 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WriteMoBanGuiFan(nFileNum, 0, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        ElseIf nIndex = 4 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WriteWanKouGuiFan(nFileNum, 0, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        ElseIf nIndex = 5 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WritePoleStability_SG(nFileNum, 2, strPath)
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、模板支架整体稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WriteFrameStability(nFileNum, 2, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        ElseIf nIndex = 6 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WritePoleStability_JG(nFileNum, 2, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        ElseIf nIndex = 7 Or nIndex = 8 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WritePoleStability_National(nFileNum, 2, strPath)
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、模板支架整体稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WriteFrameStability_National(nFileNum, 2, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                ' Only the 7 and 8 path uses the National version of the foundation writer; every
                ' other branch uses WriteBaseForce.
                WriteBaseForce_National(nFileNum, strPath)
            End If
        ElseIf nIndex = 9 Then
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、立杆的稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WritePoleStability_CECS(nFileNum, 2, strPath)
            SetHead_2(False)
            Doc.InsertLineString(Change2Num(i) & "、模板支架整体稳定性计算", False)
            i = i + 1
            SetDefault(False)
            WriteFrameStability_National(nFileNum, 2, strPath)
            Input(nFileNum, nType_FRAME)
            If nType_FRAME = 1 Then
                SetHead_2(False)
                Doc.InsertLineString(Change2Num(i) & "、基础承载力计算", False)
                i = i + 1
                SetDefault(False)
                WriteBaseForce(nFileNum, strPath)
            End If
        End If
        SetHead_2(False)
        Doc.InsertLineString(Change2Num(i) & "、综合安全系数指标验算", False)
        i = i + 1
        SetDefault(False)
        ' The safety factor check always ends a complete book and uses the same factor set from
        ' the header.
        ComMB_Fun.y_WriteBetaTest(nFileNum, strPath, gfImp_XiShu, 1)
        ' This only clears the local reference; the control on frmTestMyControl keeps the written
        ' content.
        Doc = Nothing
Err_H1:
        FileClose(nFileNum)
    End Sub
End Class
