' Builds a Word calculation report for a calculation form. WriteBook saves the config and work
' paths and lets some forms choose report sections first. It stops if TmpBook.doc is open in Word,
' otherwise shows a wait dialog and calls the writer routine that matches the form's uppercase
' name. Finally it hands WordApp to MdiMain.gObj and brings Word forward. WriteProInfoNew writes
' the current project's details through WordNewApp.
Option Strict Off
Option Explicit On

Imports System.IO
Imports DevExpress.XtraEditors

Partial Public Class clsCalcuOutPut_bak
    Dim PowerBmp As New InsertBmp
    Dim WordApp As New clsWordApp
    Dim WordNewApp As New clsWordNewApp
    ''' <summary>
    ''' These paths are set again on every WriteBook call, before any writer routine runs.
    ''' </summary>
    Dim strDataPath As String, strBmpPath As String
    Dim DJSGtem As Short
    Dim strFileName As String, intFileNum As Short
    Dim strPara As String

    Dim mclsForm As Object
    ''' <summary>
    ''' PI is cut to five decimals, so results that use it differ slightly from Math.PI.
    ''' </summary>
    Const PI As Double = 3.14159

    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        ' Any runtime error goes to ErrHandler, including a late-bound clsForm that has no Name
        ' member.
        On Error GoTo ErrHandler
        strBmpPath = strCFG_Path
        strDataPath = strWork_Path
        ' Clearing gstrSelected stops a value left from an earlier call from being read as "-00",
        ' which ends the run without a report.
        gstrSelected = ""
        ' UCase makes the match case-insensitive. Only these thirteen forms go through the
        ' section-selection step.
        Select Case UCase(clsForm.Name)
            Case "FRMDKOUJIANJSJ", "FRMDWANKOUJSJ", "FRMXUANTIAO", "FRMPAMO", "FRMTOWERFA", "FRMTOWERFA_SA", "FRMTOWERFA_SHIZI", "FRMTOWERFA_FOURPOLE", "FRMTOWERFA_THREEPOLE", "FRMTOWERFA_SINGLEPOLE", "FRMSUPPORTBEAM_FA", "FRMBIGMB", "FRMXUANTIAOJSJ_FA"
                Call frmSelectBookOut.ShowMe()
                If gstrSelected = "-00" Then Exit Sub
        End Select
        '检查文件状态
        If WordIsOpen(app.path & "\TmpBook.doc") Then
            MsgBox("TmpBook.doc文件已打开，请关闭!")
            Exit Sub
        End If

        Application.DoEvents()
        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", MdiMain.AppTitle)

        ' A form name that matches no case writes nothing but still reaches the Word activation
        ' below.
        Select Case UCase(clsForm.Name)
            Case "FRMLIANXIUQIANG"
                WriteDanGuiHua()
            Case "FRMDKOUJIANJSJ"
                WriteKouJianJSJNet()
              
            Case "FRMDWANKOUJSJ"
                WriteWanKouJSJNet()

            Case "FRMTUDINGQIANG"
                WriteTuDingQiang()

            Case "FRMXUANTIAO"
                WriteXuanTiao()

            Case "FRMPAMO"
                WritePaMO()
                           
            Case "FRMDOWNWATER"
                WriteDownWater()
            Case "FRMGANGBANPOLE"
                WriteGangBan()

            Case "FRMSTEELSUPPER"
                WriteSteelSupper()

            Case "FRMMAOGANG"
                WriteMaoGang()
            Case "FRMLONGMEN"
                WriteLongMen()
            Case "FRMTOWERFA"
                WriteTowerFA()
            Case "FRMTOWERFA_SA"    ' 简化(落地外侧)
                WriteTowerFA_SA()
            Case "FRMTOWERFA_SHIZI"    ' 塔吊十字架（A塔）
                WriteTowerFA_ShiZi()
            Case "FRMTOWERFA_FOURPOLE"  ' 门型外挂塔吊四杆模型
                WriteTowerFA_FourPole()
            Case "FRMTOWERFA_THREEPOLE" ' 三杆模型塔吊及外挂支架（带塔身）
                WriteTowerFA_ThreePole()
            Case "FRMTOWERFA_SINGLEPOLE" ' 一杆式塔吊作业架、外挂支架及落地外侧支架
                WriteTowerFA_SinglePole()
            Case "FRMSUPPORTBEAM_FA"    ' 支撑梁
                WriteSupportBeamNet()
            Case "FRMBIGMB"
                WriteBigMBNet()
            Case "FRMXUANTIAOJSJ_FA"
                WriteXUANTIAOJSJNet()
            Case "FRMCLINGJSJ_YN"
                WritePaJia_YN()
        End Select
        Waitdlg.Close()
        MdiMain.gObj = WordApp
        MdiMain.gObj.WordApp.Activate()
        ' Setting visible to 0 and then 1 after Activate makes the Word window show again on
        ' screen.
        MdiMain.gObj.WordApp.visible = 0
        MdiMain.gObj.WordApp.visible = 1
        Exit Sub
ErrHandler:
        ' Waitdlg may be Nothing or already disposed here, depending on where the error happened,
        ' hence the guard.
        If Waitdlg IsNot Nothing AndAlso Not Waitdlg.IsDisposed Then Waitdlg.Close()
        MsgBox("生成计算书出错：" & Err.Description)
    End Sub
   

    Private Sub WriteProInfoNew()
        Dim strLine As String
        Dim pstrAddress As String
        Dim pstrBuildArea As String
        Dim pstrHeight As String
        Dim pstrFloorNumber As String
        Dim pstrStyle As String
        Dim pstrTime As String
        Dim pstrProName As String

        ' The project record is comma-separated, and its second field holds the "&"-separated
        ' details. The fields are address, structure type, schedule, area, height, floors and,
        ' seventh, standard storey height. The project name is the second "〗"-separated part of
        ' gstrCurPro.
        strLine = GetProValue(gstrCurPro)
        strLine = GetSubStr(strLine, 2, ",")
        pstrProName = GetSubStr(gstrCurPro, 2, "〗")

        pstrAddress = GetSubStr(strLine, 1, "&")
        pstrStyle = GetSubStr(strLine, 2, "&")
        pstrTime = GetSubStr(strLine, 3, "&")
        pstrBuildArea = GetSubStr(strLine, 4, "&")
        pstrHeight = GetSubStr(strLine, 5, "&")
        pstrFloorNumber = GetSubStr(strLine, 6, "&")

        With WordNewApp
            .SetTitle4()
            .InsertLineString("         工程名称：" & pstrProName)
            .InsertLineString("         地址：" & pstrAddress)
            .InsertLineString("         结构类型：" & pstrStyle)
            .InsertLineString("         计划工期：" & pstrTime)
            .InsertString("         施工面积：" & pstrBuildArea & "m")
            ' Only the "2" is written between SetUpNoteFont and SetDefault, which gives the area
            ' unit. The empty line that follows ends that line.
            .SetUpNoteFont()
            .InsertString("2")
            .SetDefault()
            .InsertLineString("")
            .InsertLineString("         总高度：" & pstrHeight & "m")
            .InsertLineString("         层数：" & pstrFloorNumber)
            .InsertLineString("         标准层高：" & GetSubStr(strLine, 7, "&") & "m")
            .InsertLineString("")
        End With
    End Sub

End Class
