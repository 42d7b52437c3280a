' Builds a calculation report for a full-hall operating scaffold by reading a sequential data file
' and writing formatted sections into a rich text control. Write_Jing_Book opens CAL_XXXX.DAT from
' the work folder and passes the open file number to one writer routine per section. Each routine
' reads its own fields in turn, so the order of the calls must follow the file's layout.
' Write_Book_Part lets a caller run a single section writer by number. WriteJiSuanShu produces the
' whole report and then releases the helper objects.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb
Imports System.Math
Imports TXTextControl
Imports DevExpress.XtraEditors


Partial Public Class Jsj_SMB_High_ManTang

    Inherits ClsBK
    Dim PowerBmp As New InsertBmp
    ''' <summary>
    ''' Shared section writer. In the full report, code 9 of WriteBookFunction writes the transverse
    ''' horizontal bar section, and Write_Book_Part can also reach codes 1 and 9.
    ''' </summary>
    Dim ComMB_Fun As New AppSlabJH

    Dim fDeadL_XiShu As Single
    Dim fLiveL_XiShu As Single

    ''' <summary>
    ''' Report variant flag. Write_Jing_Book reads it from the file and then sets it to 2, which
    ''' selects the horizontal-bar sections.
    ''' </summary>
    Dim nMark_SB As Integer

    Dim n_fXishu As Single
    Public Sub Write_Book_Com(ByVal nFileNum As Integer, ByVal strPath As String, ByVal nMM As Integer)

    End Sub
    Public Sub Write_Book_Part(ByVal nFileNum As Integer, ByVal strWork As String, ByVal strPath As String, ByVal nMM As Integer)
        ' nMM picks one of six section writers; any value outside 1 to 6 writes nothing. Each
        ' writer reads from the already open nFileNum, so the file must already be positioned at
        ' that section's data.
        If nMM = 1 Then
            Call WriteSlabPlate(nFileNum, strWork, strPath)
        ElseIf nMM = 2 Then
            Call WriteSlabWood(nFileNum, strWork, strPath)
        ElseIf nMM = 3 Then
            Call WriteSlabGang0(nFileNum, strPath)
        ElseIf nMM = 4 Then
            Call ComMB_Fun.WriteBookFunction(1, nFileNum, strWork, strPath, 1.0, False)
        ElseIf nMM = 5 Then
            Call ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath, 1.0, False)
        ElseIf nMM = 6 Then
            Call WriteKouJian_FF(nFileNum, strPath)
        End If
    End Sub

    Public Sub WriteJiSuanShu(ByVal strPath As String, ByVal strWork As String)

        Call Write_Jing_Book(strPath, strWork)

        If gblnOpt = True Then
            Call WriteW("满堂操作架计算满足要求！", True, True, True)
        End If

        ' After these lines ComMB_Fun is Nothing, so Write_Jing_Book and Write_Book_Part with nMM
        ' 4 or 5 must not be called again on this instance.
        PowerBmp = Nothing
        ComMB_Fun = Nothing
    End Sub


    Public Sub Write_Jing_Book(ByVal strPath As String, ByVal strWork As String)
        Dim strFile As String
        Dim nFileNum As Integer, nMark_XX As Integer, i_SB As Integer

        ' The file name is appended directly to strWork, so strWork must already end with a path
        ' separator.
        strFile = strWork & "CAL_XXXX.DAT"

        ' FreeFile supplies an unused file number. It is shared by every writer below and closed
        ' at the end.
        nFileNum = FreeFile()

        FileOpen(nFileNum, strFile, OpenMode.Input)
        nMark_nTypeYG = 0
        With frmTestMyControl.MyRechTxt1
            ' The first field must be consumed so that later Input calls start at the right place.
            ' The value read is then replaced by 2, so only the second branch below runs.
            Input(nFileNum, nMark_SB)
            nMark_SB = 2
            Input(nFileNum, nMark_GuiFan)
            Call WriteT1("满堂操作架计算书", False)
            Call SetDefault(False)

            Call WriteBasicValue(nFileNum, strPath, strWork)
            Dim nMark_Cal3 As Integer

            If nMark_SB = 1 Or nMark_SB = 2 Then
                If nMark_SB = 1 Then

                ElseIf nMark_SB = 2 Then
                    Call SetHead_2(False)
                    .InsertLineString("二、纵向水平杆的计算", False)
                    Call SetDefault(False)
                    Call WriteSlabGang1(nFileNum, strPath)
                    Call SetHead_2(False)
                    .InsertLineString("三、横向水平杆的计算", False)
                    Call SetDefault(False)
                    Call ComMB_Fun.WriteBookFunction(9, nFileNum, strWork, strPath, 1.0, False)
                End If


                ' When nMark_GuiFan is 4, the fastener anti-slip section is not written, but its
                ' two integers are still read and discarded to keep the file aligned. The later
                ' headings then move down by one; for example, pole stability becomes section five
                ' instead of six.
                If nMark_GuiFan = 4 Then
                    Input(nFileNum, nMark_XX)
                    Input(nFileNum, nMark_XX)
                ElseIf nMark_Cal3 = 2 Then
                    Input(nFileNum, nMark_XX)
                    Input(nFileNum, nMark_XX)
                    .InsertLineString("", False)
                    Call SetDefault(False)
                Else
                    Call SetHead_2(False)
                    .InsertLineString("四、扣件抗滑移的计算", False)
                    Call SetDefault(False)
                    Call WriteKouJian_FF(nFileNum, strPath)
                End If

                Call SetHead_2(False)
                If nMark_GuiFan = 4 Then
                    .InsertLineString("四、立杆的稳定性计算荷载标准值", False)
                ElseIf nMark_Cal3 = 2 Then
                    .InsertLineString("四、立杆的稳定性计算荷载标准值", False)
                Else
                    .InsertLineString("五、立杆的稳定性计算荷载标准值", False)
                End If
                Call SetDefault(False)
                Call WriteSlabLoad(nFileNum, strPath)


                Call SetHead_2(False)
                If nMark_GuiFan = 4 Then
                    .InsertLineString("五、立杆的稳定性计算", False)
                ElseIf nMark_Cal3 = 2 Then
                    .InsertLineString("五、立杆的稳定性计算", False)
                Else
                    .InsertLineString("六、立杆的稳定性计算", False)
                End If
                Call SetDefault(False)
                ' i_SB chooses the stability method. The values 0, 2, 3, 4 and 6 each call one
                ' writer. The value 1 writes three consecutive parts from the file: stability,
                ' anti-overturning and foundation deformation. Any other value writes nothing
                ' more.
                Input(nFileNum, i_SB)
                If i_SB = 0 Then
                    Call WritePoleStability(nFileNum, 1, strPath)
                ElseIf i_SB = 1 Then
                    Call WriteShangHaiGuiFan_1(nFileNum, 1, strPath)

                    Call SetHead_2(False)
                    .InsertLineString("　　支撑架抗倾覆计算", False)
                    Call SetDefault(False)
                    Call WriteShangHaiGuiFan_2(nFileNum, 1, strPath)

                    Call SetHead_2(False)
                    .InsertLineString("　　基础变形计算", False)
                    Call SetDefault(False)
                    Call WriteShangHaiGuiFan_3(nFileNum, 1, strPath)

                ElseIf i_SB = 2 Then
                    Call WriteZheJiangGuiFan(nFileNum, 1, strPath)
                ElseIf i_SB = 3 Then
                    Call WriteMoBanGuiFan(nFileNum, 1, strPath)
                ElseIf i_SB = 4 Then
                    Call WriteWanKouGuiFan(nFileNum, 1, strPath)
                ElseIf i_SB = 6 Then
                    Call WritePoleStability_JG(nFileNum, 1, strPath)
                End If
                ' A flag of 1 adds the foundation bearing capacity section. It is numbered six or
                ' seven, following the same shift as the earlier headings.
                Input(nFileNum, nMark_XX)
                If nMark_XX = 1 Then
                    Call SetHead_2(False)
                    If nMark_GuiFan = 4 Then
                        .InsertLineString("六、基础承载力计算", False)
                    ElseIf nMark_Cal3 = 2 Then
                        .InsertLineString("六、基础承载力计算", False)
                    Else
                        .InsertLineString("七、基础承载力计算", False)
                    End If
                    Call SetDefault(False)
                    Call WriteBaseForce(nFileNum, strPath)
                End If
            Else

            End If
        End With

        ' Releases the number obtained from FreeFile so that it can be reused.
        FileClose(nFileNum)
    End Sub
End Class
