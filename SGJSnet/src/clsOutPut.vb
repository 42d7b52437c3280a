' Routes a request to produce a calculation book to the generator class picked by a numeric type
' code, and saves or reloads the main form's list of produced books through BookSetting.xml in the
' application folder. WriteBook stores its arguments in the member fields and then either runs
' WriteJSS at once, when the global single-calculation flag is set, or opens a frmBook form.
' WriteJSS reads those fields back, so it depends on an earlier WriteBook call to have set them.
' Both methods share the global wait dialog Waitdlg and the blnWordBook flag with the rest of the
' program. SaveBookToXML writes each entry of lstCulcuNote as a Path element, and loadBookFromXML
' reads those elements back and re-adds the entries whose files still exist.
Imports System.IO
Imports System.Xml
Public Class clsOutPut
    Inherits ClsBK
    ''' <summary>
    ''' The five fields below are written only by WriteBook and read by WriteJSS. If WriteJSS runs
    ''' without an earlier WriteBook, they stay at Nothing or 0, and type 0 matches no Case, so only
    ''' the wait dialog opens and closes.
    ''' </summary>
    Private mstrCFG_Path As String
    Private mstrWork_Path As String
    Private mlngType As Long 'type 打印类型 
    ''' <summary>
    ''' Passed unchanged to the output classes that take a form argument. The WriteJiSuanShu
    ''' generators do not get it, except in cases 808 and 999.
    ''' </summary>
    Private mclsForm As Object
    ''' <summary>
    ''' Read only by case 100, which forwards it to clsDJSGOutPut.WriteBook as the fourth argument.
    ''' Every other type ignores it.
    ''' </summary>
    Private mstrAdd As String
    ''' <summary>
    ''' Saves the request into the fields, settles the global flags, and then either generates the
    ''' book at once or opens frmBook. In the modal branch this call does not return until the user
    ''' closes the form.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal lngType As Long, ByVal clsForm As Object, Optional ByVal strAdd As String = "")
        mstrCFG_Path = strCFG_Path
        mstrWork_Path = strWork_Path
        mlngType = lngType
        mclsForm = clsForm
        mstrAdd = strAdd
        '构件计算
        If mlngType = 808 Then
            ' Type 808 clears both globals, so it always takes the frmBook branch below. Because
            ' blnWordBook is now False, it gets the modal maximized window, and this method does
            ' not itself run WriteJSS for 808.
            gblnSigleCalc = False
            blnWordBook = False
        End If
        ' A wait dialog that is still visible from earlier work is closed first, so it cannot stay
        ' over the form or under the new dialog WriteJSS may create. A hidden dialog is left as it
        ' is.
        If Not Waitdlg Is Nothing Then
            If Waitdlg.Visible Then
                Waitdlg.Close()
            End If
        End If

        ' Single-calculation mode produces the book inline, and gblnOpt is raised before
        ' generation starts.
        If gblnSigleCalc Then
            gblnOpt = True
            ' When BlnWindowsXP is 1, the main form is hidden during generation. The Finally block
            ' shows it again even if WriteJSS throws, so an error cannot leave the application
            ' without its main window.
            If MdiMain.BlnWindowsXP = 1 Then
                MdiMain.frmM.Hide()
                Try
                    WriteJSS()
                Finally
                    MdiMain.frmM.Show()
                End Try
            Else
                WriteJSS()
            End If
        Else
            '生成计算书
            frmBk = New frmBook
            ' With blnWordBook set, the form runs out of sight: mBlnShow is False, and the form is
            ' minimized, kept off the taskbar and shown modelessly with the main form as owner.
            ' WriteBook therefore returns at once while the form keeps running.
            If blnWordBook Then
                frmBk.mBlnShow = False
                frmBk.ShowInTaskbar = False
                frmBk.WindowState = FormWindowState.Minimized
                frmBk.Show(MdiMain.frmM)
            Else
                ' Otherwise the form is shown maximized and modally, and the call blocks here
                ' until it closes.
                frmBk.ShowInTaskbar = True
                frmBk.WindowState = FormWindowState.Maximized
                frmBk.ShowDialog()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on mlngType to one generator class, creates it, calls its writing method once and
    ''' drops the reference. Two calling styles occur. Output classes receive the stored config
    ''' path, work path and form. WriteJiSuanShu generators receive the application folder with a
    ''' trailing backslash and the path returned by getCFGPath, and ignore the stored paths.
    ''' </summary>
    Public Sub WriteJSS()
        Dim blnShow As Boolean
        ' Created for every type, but only case 100 uses a clsDJSGOutPut, and that case assigns a
        ' new instance before calling it.
        Dim clsDJSG As New clsDJSGOutPut
        Select Case mlngType
            ' Case 30 To 37 is inclusive, so all eight single-component types handled further down
            ' run without the wait dialog. For example, type 35 sets blnShow False, while type 36
            ' and unknown values such as 0 behave differently only in that 0 gets the dialog.
            Case 30 To 37
                blnShow = False
            Case Else
                blnShow = True
        End Select

        If blnShow Then
            ' The dialog goes into the global Waitdlg, so WriteBook's visibility check can close
            ' it on a later call if it is still open. Its title comes from MdiMain.AppTitle.
            Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", MdiMain.AppTitle)
            Waitdlg.Caption = "正在计算..."
        End If
        Select Case mlngType
            Case 2 '多跨
                Dim clsE As New clsBigConcreteOutPut
                clsE.show(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsE = Nothing
            Case 3   '连通 
                Dim clsE As New clsConcreteOutPut
                clsE.show(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsE = Nothing
            Case 4 '多跨连通
                Dim clsE As New clsBigConOutPut
                clsE.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsE = Nothing
            Case 93 '单构件多跨
                Dim clsE As New clsBigConOutPut
                ' Same class as case 4, but this calls WriteBook1 with a fixed code string in
                ' place of the form.
                clsE.WriteBook1(mstrCFG_Path, mstrWork_Path, "100043")
                clsE = Nothing
            Case 5   '塔机
                Dim clsTower As New clsTowerOutPut
                clsTower.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsTower = Nothing
            Case 6 '钢管
                Dim clsSteel As New clsSteelOutPut
                clsSteel.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsSteel = Nothing
            Case 7 '承台配筋
                Dim clsWater As New clsWaterOutPut
                clsWater.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsWater = Nothing
            Case 8 '地基承载力验算
                Dim clsTD As New clsTemplateDesignOutPut
                clsTD.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsTD = Nothing
            Case 9 '次梁支撑
                Dim clsViceBeamSupport As New clsJSJOutPut
                clsViceBeamSupport.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsViceBeamSupport = Nothing
            Case 91 '梁板式筏形基础
                Dim clsViceBeamSupport As New clsJSJOutPut
                ' Cases 91 and 92 share clsJSJOutPut.WriteBook1 and differ only in the code string
                ' passed.
                clsViceBeamSupport.WriteBook1(mstrCFG_Path, mstrWork_Path, "20028")
                clsViceBeamSupport = Nothing
            Case 92 '倒梁法
                Dim clsViceBeamSupport As New clsJSJOutPut
                clsViceBeamSupport.WriteBook1(mstrCFG_Path, mstrWork_Path, "20029")
                clsViceBeamSupport = Nothing
            Case 11
                Dim clsJSS As New AppColuZH
                ' Types 11 and 111 use the same class and differ only in the final Boolean, True
                ' here and False for 111.
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath, True)
                clsJSS = Nothing
            Case 111
                Dim clsJSS As New AppColuZH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath, False)
                clsJSS = Nothing

            Case 12
                Dim clsJSS As New AppBeamZH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 13
                Dim clsJSS As New AppWallJH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 14
                Dim clsJSS As New Jsj_SMB_Jia
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 15
                Dim clsJSS As New Jsj_SMB_High
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 151
                Dim clsJSS As New Jsj_SMB_High_SP
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 16
                Dim clsJSS As New Jsj_XieLiao
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 161
                Dim clsJSS As New Jsj_XieLiaoL
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 17
                Dim clsJSS As New Jsj_GeGou
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 18
                Dim clsJSS As New Jsj_KouJian
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 19
                Dim clsJSS As New Jsj_XuanT
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 191
                Dim clsJSS As New Jsj_XuanT_More
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 21
                Dim clsJSS As New GongDi_Water
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 22
                Dim clsJSS As New Jkzh_ZW_TaD
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing

            Case 23
                Dim clsJSS As New Jsj_XuanYang
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 24 '配筋面积缩减
                Dim clsJasp As New clsOtherOutPut
                ' Back to the output-class style: the stored paths and form, not the application
                ' folder and getCFGPath.
                clsJasp.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsJasp = Nothing
            Case 25 '悬空力
                Dim clsJasp As New clsSuspendLoadOutPut
                clsJasp.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsJasp = Nothing
            Case 26
                Dim clsJSS As New Jsj_DoorJia
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 27
                Dim clsJSS As New Jsj_BeamDoor
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 28
                Dim clsJSS As New Jsj_SlabDoor
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 281
                Dim clsJSS As New Jsj_DoorJiaManTang
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 39
                Dim clsOut As New Jsj_Cling
                clsOut.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsOut = Nothing
            Case 391 '抗滑移设计允许值验算
                Dim clsOut As New Jsj_Cling_YN
                clsOut.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsOut = Nothing
            Case 392 '机房
                Dim clsOut As New Jsj_Nacelle
                clsOut.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsOut = Nothing
            Case 393 '塔吊基础
                Dim clsOut As New Jsj_Lift
                clsOut.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                clsOut = Nothing
            Case 30, 31, 32, 33, 34, 35, 36, 37
                ' Type 37 clears the global blnWordBook before generating, which also makes the
                ' DoEvents test after the Select fail. Types 30 to 36 leave the flag as WriteBook
                ' found it.
                If mlngType = 37 Then
                    blnWordBook = False
                End If
                ' The global gFangAnFileIsOffice chooses between two output classes called with
                ' the same WriteBook arguments: the stored paths and form.
                If gFangAnFileIsOffice Then '单构件计算 
                    Dim clsE As New clsCalcuOutPutOffice
                    clsE.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                    clsE = Nothing
                Else
                    Dim clsE As New clsCalcuOutPut
                    clsE.WriteBook(mstrCFG_Path, mstrWork_Path, mclsForm)
                    clsE = Nothing
                End If
            Case 40
                Dim clsJSS As New Jsj_PanKou
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 41
                Dim clsJSS As New Jsj_PanKouBeam
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 411
                Dim clsJSS As New Jsj_PanKouBeamNew2018
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 42
                Dim clsJSS As New Jsj_PanKou_High
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 421
                Dim clsJSS As New Jsj_PanKou_ManTang
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
              ' ==================================2021基础类===============================================
            Case 401
                Dim clsJSS As New Jsj_PanKou2021
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 402
                Dim clsJSS As New Jsj_PanKou_XuanT2021
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 403
                Dim clsJSS As New Jsj_PanKou_ManTang2021
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 404
                Dim clsJSS As New Jsj_PanKou_High2021
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 405
                Dim clsJSS As New Jsj_PanKouBeamNew2021
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 406
                Dim clsJSS As New Jsj_PanKouBeamGZNew2021
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
                '=========================================================================
            Case 43
                Dim clsJSS As New Jsj_LunKou
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 44
                Dim clsJSS As New Jsj_LunKouBeam
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 45
                Dim clsJSS As New Jsj_LunKou_High
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 46
                Dim clsJSS As New Jsj_WanKou
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 47
                Dim clsJSS As New Jsj_WanKouBeam
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 48
                Dim clsJSS As New Jsj_WanKou_High
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 49
                Dim clsJSS As New Jsj_LunKouA
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 50
                Dim clsJSS As New Jsj_LunKouBeamA
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 51
                Dim clsJSS As New Jsj_LunKou_HighA
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 52
                Dim clsJSS As New Jsj_LunKouBeamGZA
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 53
                Dim clsJSS As New Jsj_PanKouBeamGZNew2018
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 54
                Dim clsJSS As New Jsj_WanKouBeamGZ
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 55
                Dim clsJSS As New Jsj_SMB_High_BeamGZ
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 56
                Dim clsJSS As New Jsj_LunKou_BJ
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 57
                Dim clsJSS As New Jsj_LunKou_XuanT_BJ
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 58
                Dim clsJSS As New Jsj_LunKou_ManTang_BJ
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 59
                Dim clsJSS As New Jsj_LunKou_High_BJ
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 60
                Dim clsJSS As New Jsj_LunKouBeam_BJ
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 61
                Dim clsJSS As New Jsj_LunKouBeamGZ_BJ
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 71
                Dim clsJSS As New Jsj_LunKou_DB
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 72
                Dim clsJSS As New Jsj_LunKou_XuanT_DB
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 73
                Dim clsJSS As New Jsj_LunKou_ManTang_DB
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 74
                Dim clsJSS As New Jsj_LunKou_High_DB
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 75
                Dim clsJSS As New Jsj_LunKouBeam_DB
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 76
                Dim clsJSS As New Jsj_LunKouBeamGZ_DB
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 999
                Dim clsJSS As New Jsj_ShiZheng_All
                ' Case 999 calls WriteBook rather than WriteJiSuanShu. It still passes the
                ' application folder and getCFGPath, and adds the stored form.
                clsJSS.WriteBook(app.path & "\", getCFGPath, mclsForm)
                clsJSS = Nothing
            Case 100 '地基沉降计算书
                clsDJSG = New clsDJSGOutPut
                ' The only case that mixes both sources: the stored config path alongside
                ' getCFGPath, plus mstrAdd.
                clsDJSG.WriteBook(mstrCFG_Path, getCFGPath, mclsForm, mstrAdd)
                clsDJSG = Nothing
            Case 601
                Dim clsJSS As New Jsj_KouJianSH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 602
                Dim clsJSS As New Jsj_XieDaoSH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 603
                Dim clsJSS As New Jsj_TiaoDiaoSH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 604
                Dim clsJSS As New Jsj_SinglePoleSH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 605
                Dim clsJSS As New Jsj_SmallLargeKouJianSH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 606
                Dim clsJSS As New Jsj_TriangleSH
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 607
                Dim clsJSS As New Jsj_SMB_High_ManTang
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing
            Case 610
                Dim clsJSS As New Jsj_LMB
                ' Types 610, 611 and 612 share Jsj_LMB and pass 1, 2 and 3 as the last argument.
                ' Type 615 passes 1 to a different class.
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath, 1)
                clsJSS = Nothing
            Case 611
                Dim clsJSS As New Jsj_LMB
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath, 2)
                clsJSS = Nothing
            Case 612
                Dim clsJSS As New Jsj_LMB
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath, 3)
                clsJSS = Nothing
            Case 615
                Dim clsJSS As New Jsj_FloorSupport
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath, 1)
                clsJSS = Nothing
            Case 616
                Dim clsJSS As New Jsj_LianQ_JSS
                clsJSS.WriteJiSuanShu(app.path & "\", getCFGPath)
                clsJSS = Nothing

            Case 808
                Dim clsjss As New Jsj_Safety_All
                ' Receives the stored form as the third argument. WriteBook clears gblnSigleCalc
                ' for type 808, so it never reaches this line by itself.
                clsjss.WriteJiSuanShu(app.path & "\", getCFGPath, mclsForm)
                clsjss = Nothing
        End Select
        If blnWordBook Then
            ' While blnWordBook is set, pending window messages are processed before the wait
            ' dialog closes, so queued repaints and events run first.
            Application.DoEvents()
        End If
        If blnShow Then
            ' Closed only when this call opened it, since blnShow is the same value computed at
            ' the top. For types 30 to 37, Waitdlg is not touched here.
            Waitdlg.Close()
        End If
    End Sub
    ''' <summary>
    ''' Rewrites BookSetting.xml from the lstCulcuNote list: a declaration, one root element, and
    ''' one Path child per list item in list order. It returns True after the save. Any exception is
    ''' shown as "error:" followed by its message and makes the result False.
    ''' </summary>
    Public Function SaveBookToXML() As Boolean
        Dim m_xmldoc As XmlDocument
        Dim m_xmlelem As XmlElement
        Dim m_node As XmlElement
        Dim oXmlNode As XmlNode
        Dim str1 As String
        Dim i As Integer

        Try '20100506 

            ' An existing file that Windows keeps encrypted is decrypted before being overwritten.
            If File.Exists(app.path & "\" & "BookSetting.xml") AndAlso (File.GetAttributes(app.path & "\" & "BookSetting.xml") And FileAttributes.Encrypted) = FileAttributes.Encrypted Then
                File.Decrypt(app.path & "\" & "BookSetting.xml")
            End If
            '创建xml文件
            m_xmldoc = New XmlDocument()
            Dim dec As XmlProcessingInstruction
            ' Added as a processing instruction before the root, so it comes first in the saved
            ' file.
            dec = m_xmldoc.CreateProcessingInstruction("xml", "version='1.0'")
            m_xmldoc.AppendChild(dec)

            m_xmlelem = m_xmldoc.CreateElement("FENBEVO") '创建一个根节点 FENBEVO
            m_xmldoc.AppendChild(m_xmlelem)
            m_xmlelem.SetAttribute("Name", "PKPM软件")

            ' With an empty list, the root is saved with no children, and loadBookFromXML later
            ' finds nothing to add.
            For i = 0 To MdiMain.frmM.lstCulcuNote.Items.Count - 1
                str1 = MdiMain.frmM.lstCulcuNote.Items(i).Text
                ' The value written is the item's Name. loadBookFromXML uses this value as the key
                ' of the re-added item, so keys survive a save and reload while the visible text
                ' is rebuilt on load.
                str1 = MdiMain.frmM.lstCulcuNote.Items(i).Name
                oXmlNode = m_xmldoc.CreateNode(XmlNodeType.Element, "Path", "")
                m_node = CType(oXmlNode, XmlElement)
                m_node.SetAttribute("Value", str1)
                m_xmlelem.AppendChild(m_node)
            Next

            ' Save replaces any file already at this path.
            m_xmldoc.Save(app.path & "\" & "BookSetting.xml")
            SaveBookToXML = True
        Catch ex As Exception
            SaveBookToXML = False
            MsgBox("error:" & ex.Message)
        Finally
            ' Runs on success and on failure, and only drops the local references.
            m_xmldoc = Nothing
            m_xmlelem = Nothing
            m_node = Nothing
            oXmlNode = Nothing
        End Try
    End Function
    ''' <summary>
    ''' Appends one entry to lstCulcuNote for each child of the root whose path names an existing
    ''' file. The list is not cleared first, so existing entries stay and the reloaded ones follow
    ''' them. It returns False when the file is missing or has no root element, because those exits
    ''' never assign the result, and True otherwise.
    ''' </summary>
    Public Function loadBookFromXML() As Boolean
        Dim bMod As Boolean
        Dim m_xmldoc As XmlDocument
        Dim m_xmlnode As XmlNode
        Dim m_xmlelem As XmlElement
        Dim Ind As Long
        Dim str1 As String

        bMod = False
        If Not File.Exists(app.path & "\" & "BookSetting.xml") Then
            Exit Function
        End If
        m_xmldoc = New XmlDocument
        ' Load sits outside any Try, so a malformed or unreadable file raises an exception to the
        ' caller rather than returning False.
        m_xmldoc.Load(app.path & "\" & "BookSetting.xml")
        m_xmlelem = m_xmldoc.DocumentElement
        If m_xmlelem Is Nothing Then
            Exit Function
        End If
        Ind = 0
        If m_xmlelem.HasChildNodes Then
            For Each m_xmlnode In m_xmlelem.ChildNodes
                ' Every child must be an element with at least one attribute. The value, trimmed,
                ' is checked and shown, while the untrimmed value becomes the key.
                str1 = Trim(m_xmlnode.Attributes.Item(0).Value) '得到路径
                ' Dir returns an empty string when no matching file is found, so paths to books
                ' that have been removed are skipped silently.
                If Dir(str1, FileAttribute.Normal) <> "" And str1 <> "" Then
                    ' getFile receives the trimmed path and supplies the label, so the text shown
                    ' is recomputed, not restored from the file. Every reloaded entry gets image
                    ' key "f".
                    MdiMain.frmM.lstCulcuNote.Items.Add(m_xmlnode.Attributes.Item(0).Value, getFile(str1), "f")
                End If
                Ind = Ind + 1
            Next
        End If

        ' Reached after the loop however many entries passed the check, including when the root
        ' has no children.
        bMod = True

        m_xmldoc = Nothing
        m_xmlelem = Nothing
        m_xmlnode = Nothing

        loadBookFromXML = bMod

    End Function

    ''' <summary>
    ''' Starts from True and sets False only when a check fails, so every Exit Function that does
    ''' not assign returns True. A cfgDestInterrupt value matching none of the four branches also
    ''' returns True without any check.
    ''' </summary>
    Private Function CheckDogJSS() As Boolean
        Dim blnBk As Boolean
        CheckDogJSS = True
        If MdiMain.cfgDestInterrupt = 126 Then  '浙江省
            If Not MdiMain.CheckDogKey Then
                CheckDogJSS = False
                Exit Function
            End If
        ElseIf MdiMain.cfgDestInterrupt = 255 Then '对接内部考试系
            ' Leaves with the initial True and skips every check.
            Exit Function
        ElseIf MdiMain.cfgDestInterrupt = 300 Then '服务器锁检测 =====有限元 大院版本
            If Not MdiMain.CheckDogKeyLicense() Then
                CheckDogJSS = False
                Exit Function
            End If
        ElseIf MdiMain.cfgDestInterrupt = 100 Then '网管锁数限制
' Retry jumps back here and re-enters the whole branch, so the command-line test runs again before
' CheckServerDog is called anew.
ReCheck:
            ' When the first command-line entry is exactly "/FENBEVO_WEBCMIS" and the second is
            ' non-empty, no check runs and the result stays True. Reading CmdArr(1) needs a second
            ' element whenever the first matches.
            If MdiMain.CmdArr(0) = "/FENBEVO_WEBCMIS" Then
                If MdiMain.CmdArr(1).Length > 0 Then

                Else
                    If Not MdiMain.CheckServerDog() Then
                        ' Retry loops back to ReCheck with no limit on attempts. Cancel, which is
                        ' also what closing the box returns, sets False and leaves.
                        blnBk = MsgBox("未读取到Internet网络锁！", vbExclamation Or vbRetryCancel, MdiMain.AppTitle) = vbRetry
                        If blnBk Then GoTo ReCheck
                        CheckDogJSS = False
                        Exit Function
                    End If
                End If
            Else
                ' Any other command line gets the same server check and the same unlimited retry
                ' prompt.
                If Not MdiMain.CheckServerDog() Then
                    blnBk = MsgBox("未读取到Internet网络锁！", vbExclamation Or vbRetryCancel, MdiMain.AppTitle) = vbRetry
                    If blnBk Then GoTo ReCheck
                    CheckDogJSS = False
                    Exit Function
                End If
            End If
        End If
    End Function

End Class
