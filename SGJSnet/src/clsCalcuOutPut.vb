' Builds a Word calculation report for whichever input screen calls it. WriteBook records the
' picture and data paths, lets some screens pick report sections first, and refuses to run while
' TmpBook.dotx is open in Word. It then sets the template file names in strFile1 to strFile3 for
' that screen and calls the matching writer. Finally it closes the wait dialog and brings the Word
' instance held in WordApp to the front through MdiMain.
Partial Public Class clsCalcuOutPut

    Private PowerBmp As New InsertBmp

    Private WordApp As New clsWordNewApp

    ''' <summary>
    ''' Set from WriteBook's strWork_Path before any writer runs.
    ''' </summary>
    Private strDataPath As String
    ''' <summary>
    ''' Set from WriteBook's strCFG_Path before any writer runs.
    ''' </summary>
    Private strBmpPath As String

    Private DJSGtem As Short          '统一报告封面

    Private strFileName As String     '文件名
    Private intFileNum As Short       '文件序号

    Private strPara As String         '动态字典参数

    Private mclsForm As Object

#Region "定义计算书类型"
    ''' <summary>
    ''' Pi rounded to five decimals, so results computed with it differ slightly from those computed
    ''' with Math.PI.
    ''' </summary>
    Private Const PI As Double = 3.14159
#End Region

    '第一版的进度条用的三个计算书模版全局变量
    Private strFile1 As String '全局变量存储,前两个字母标识计算书类型
    Private strFile2 As String
    Private strFile3 As String
    ''' <summary>
    ''' Main entry for the report. clsForm is late-bound and matched by its Name in upper case, so
    ''' screen names compare case-insensitively. A failing step jumps to the error handler, which
    ''' closes the wait dialog and shows the error message.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        '描述:计算书主控制函数

        On Error GoTo ErrHandler
        strBmpPath = strCFG_Path '图片文件存储路径
        strDataPath = strWork_Path '数据文件存储路径

        '------------组织计算命令输出的数据----------------------
        gstrSelected = ""

        '----------------------------------------------------------------------
        '-----------------用于智能生成的通用模块命令-----------------------------------
        If UCase(clsForm.Name) = "FRMDKOUJIANJSJ" Or UCase(clsForm.Name) = "FRMDWANKOUJSJ" Or UCase(clsForm.Name) = "FRMXUANTIAO" Or UCase(clsForm.Name) = "FRMPAMO" Or UCase(clsForm.Name) = "FRMTOWERFA" Or UCase(clsForm.Name) = "FRMTOWERFA_SA" Or UCase(clsForm.Name) = "FRMTOWERFA_SHIZI" Or UCase(clsForm.Name) = "FRMTOWERFA_FOURPOLE" Or UCase(clsForm.Name) = "FRMTOWERFA_THREEPOLE" Or UCase(clsForm.Name) = "FRMTOWERFA_SINGLEPOLE" Or UCase(clsForm.Name) = "FRMSUPPORTBEAM_FA" Or UCase(clsForm.Name) = "FRMBIGMB" Or UCase(clsForm.Name) = "FRMXUANTIAOJSJ_FA" Then
            Call frmSelectBookOut.ShowMe()
            ' If the selection dialog leaves "-00", the report stops before the template check,
            ' the wait dialog or any writer.
            If gstrSelected = "-00" Then Exit Sub
        Else
            Select Case UCase(clsForm.Name)
                Case "FRMCLINGJSJ_YN"
            End Select
        End If
        '--------------通用模块命令-----------------------------

        If WordIsOpen(app.path() & "\TmpBook.dotx") Then
            MsgBox("TmpBook.dotx文件已打开，请关闭!")
            Exit Sub
        End If

        ' Defaults; most cases below replace strFile2 and strFile3. FRMCLINGJSJ_YN keeps
        ' 10201/10241, and FRMBIGMB sets the same pair again.
        strFile1 = "10101.docx"
        strFile2 = "10201.docx"
        strFile3 = "10241.docx"

        ' Lets pending UI messages finish before the wait dialog is created.
        Call System.Windows.Forms.Application.DoEvents()
        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", MdiMain.AppTitle)


        ' Each screen gets its own template pair before its writer runs, except all six tower
        ' screens, which share 10212/10252. A screen name not listed here runs no writer, but Word
        ' is still activated below.
        Select Case UCase(clsForm.Name)
            Case "FRMLIANXIUQIANG"
                strFile2 = "10202.docx"
                strFile3 = "10242.docx"
                Call WriteDanGuiHuaNew()
            Case "FRMDKOUJIANJSJ"
                strFile2 = "10209.docx"
                strFile3 = "10249.docx"
                Call WriteKouJianJSJNetNew()
            Case "FRMDWANKOUJSJ"
                strFile2 = "10213.docx"
                strFile3 = "10253.docx"
                Call WriteWanKouJSJNetNew()
            Case "FRMTUDINGQIANG"
                strFile2 = "10206.docx"
                strFile3 = "10246.docx"
                Call WriteTuDingQiangNew()
            Case "FRMXUANTIAO"
                strFile2 = "10214.docx"
                strFile3 = "10254.docx"
                Call WriteXuanTiaoNew()
            Case "FRMPAMO"
                strFile2 = "10211.docx"
                strFile3 = "10251.docx"
                Call WritePaMONew()
            Case "FRMDOWNWATER"
                strFile2 = "10207.docx"
                strFile3 = "10247.docx"
                Call WriteDownWaterNew()
            Case "FRMGANGBANPOLE"
                strFile2 = "10203.docx"
                strFile3 = "10243.docx"
                Call WriteGangBanNew()
            Case "FRMSTEELSUPPER"
                strFile2 = "10204.docx"
                strFile3 = "10244.docx"
                Call WriteSteelSupperNew()
            Case "FRMMAOGANG"
                strFile2 = "10205.docx"
                strFile3 = "10245.docx"
                Call WriteMaoGangNew()
            Case "FRMLONGMEN"
                strFile2 = "10208.docx"
                strFile3 = "10248.docx"
                Call WriteLongMenNew()
            Case "FRMTOWERFA"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"
                Call WriteTowerFANew()
            Case "FRMTOWERFA_SA"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"
                Call WriteTowerFA_SANew()
            Case "FRMTOWERFA_SHIZI"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"
                Call WriteTowerFA_ShiZiNew()
            Case "FRMTOWERFA_FOURPOLE"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"
                Call WriteTowerFA_FourPoleNew()
            Case "FRMTOWERFA_THREEPOLE"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"
                Call WriteTowerFA_ThreePoleNew()
            Case "FRMTOWERFA_SINGLEPOLE"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"
                Call WriteTowerFA_SinglePoleNew()
            Case "FRMSUPPORTBEAM_FA"
                strFile2 = "10210.docx"
                strFile3 = "10250.docx"
                Call WriteSupportBeamNetNew()
            Case "FRMBIGMB"
                strFile2 = "10201.docx"
                strFile3 = "10241.docx"
                Call WriteBigMBNetNew()
            Case "FRMXUANTIAOJSJ_FA"
                strFile2 = "10214.docx"
                strFile3 = "10254.docx"
                Call WriteXUANTIAOJSJNetNew()
            Case "FRMCLINGJSJ_YN"
                Call WritePaJia_YN()
        End Select

        If gblnWordBookOut = False Then
        End If

        ' Closed before Word is shown so the dialog is not left on screen above the report.
        Call Waitdlg.Close()

        '------弹出word文件-------
        MdiMain.gObj = WordApp
        Call MdiMain.gObj.WordApp.Activate()
        MdiMain.gObj.WordApp.visible = 0
        MdiMain.gObj.WordApp.visible = 1
        Exit Sub

ErrHandler:
        ' The description is read before any other call runs, so the message shows the error from
        ' the step that failed.
        Dim strErrMsg As String = Err.Description
        ' Waitdlg can still be Nothing if the failure came before it was created, for example in
        ' the selection dialog or the open-file check.
        If Not Waitdlg Is Nothing Then Call Waitdlg.Close()
        MsgBox("生成计算书出错：" & strErrMsg)
    End Sub

End Class
