''' <summary>
''' Opens the calculation or scheme window of a menu id, as frmMainDev.OpenNode asks: the form is
''' shown inside the main window (its own ShowMe, which sets MdiParent = frmM, with the layout the id
''' stands for), and gFunName/gFunWinName name it for the status bar. The ids and captions are those
''' of MdiMenu and of MenuTable in SGJSSYS.dll; only ids whose form is in the project open.
''' </summary>
Module MenuInterface

    ''' <summary>
    ''' strKey is the plain menu id (OpenNode has turned the letter form back into digits). Returns
    ''' the window opened, or Nothing when the id has no window here.
    ''' </summary>
    Public Function mnuInterface(ByVal strKey As String) As Form
        ' frm stays Nothing unless a Case below matches, and that Nothing is the signal checked
        ' after the Select that makes the function return Nothing.
        Dim frm As Form = Nothing

        ' The id is matched as text against each Case, and the first matching Case runs, so a
        ' padded value such as " 20023" or "020023" reaches no window and falls through to the
        ' Nothing return.
        Select Case strKey
            '////////////////脚手架//////////////////////
            Case "20023"
                ' A form named by its class name here is Visual Basic's default instance, so frm
                ' and the window that ShowMe displays are the same object, and the caller gets
                ' back the window it just opened.
                frm = frmKouJianJSJ : frmKouJianJSJ.ShowMe()
            Case "20024"
                ' Ids 20024 and 20025 share one form; the argument 1 or 2 picks the layout. The
                ' caption is read only after ShowMe returns, so gFunName follows the layout the
                ' argument chose.
                frm = frmXuanTiaoJSJ : frmXuanTiaoJSJ.ShowMe(1)
            Case "20025"
                frm = frmXuanTiaoJSJ : frmXuanTiaoJSJ.ShowMe(2)
            Case "20030"
                frm = frmGGXuanTiaoJSJ : frmGGXuanTiaoJSJ.ShowMe()
            Case "20034"
                frm = frmXuanTiaoXinGang : frmXuanTiaoXinGang.ShowMe()
            Case "14002"
                frm = frmXuanTiaoJSJMore : frmXuanTiaoJSJMore.ShowMe(1)
            Case "20027"
                frm = frmUnloadMatterL : frmUnloadMatterL.ShowMe(1)
            Case "20051"
                frm = frmUnloadMatterL : frmUnloadMatterL.ShowMe(2)
            Case "14001"
                frm = frmClingJSJ : frmClingJSJ.ShowMe(1)
            Case "20036"
                frm = frmClingJSJ : frmClingJSJ.ShowMe(2)
            Case "14006"
                frm = frmPanKouJSJ : frmPanKouJSJ.ShowMe()
            ' Ids are compared as strings, so the nine-digit ids need no numeric range and are
            ' never parsed; they differ from the five-digit ones only in the text compared.
            Case "202108004"
                frm = frmPanKouJSJ2021 : frmPanKouJSJ2021.ShowMe()
            Case "202108005"
                ' Ids 202108005 (argument 1) and 202108010 (argument 2) reach the same form
                ' through different layouts, just as the other id pairs in this Select do.
                frm = frmPanKouXT2021 : frmPanKouXT2021.ShowMe(1)
            Case "202108010"
                frm = frmPanKouXT2021 : frmPanKouXT2021.ShowMe(2)
            Case "201801001"
                frm = frmPanKouManTang : frmPanKouManTang.ShowMe()
            Case "202108006"
                frm = frmPanKouManTang2021 : frmPanKouManTang2021.ShowMe(1)
            Case "201706001"
                frm = frmWanKouJSJ : frmWanKouJSJ.ShowMe()
            Case "20041"
                frm = frmDoorSpec : frmDoorSpec.ShowMe()
            Case "201801002"
                frm = frmDoorManTang : frmDoorManTang.ShowMe()
            Case "202111001"
                frm = frmBJLunKouJSJ : frmBJLunKouJSJ.ShowMe()
            Case "202111002"
                frm = frmBJLunKouXT : frmBJLunKouXT.ShowMe(1)
            Case "202111003"
                frm = frmBJLunKouXT : frmBJLunKouXT.ShowMe(2)
            Case "202111004"
                frm = frmBJLunKouManTang : frmBJLunKouManTang.ShowMe()

            '////////////////石化脚手架//////////////////////
            ' frmTriangleJSJ_SH and its book (606) take their layout from blnSH: 1 the steel-tube
            ' cantilever brace, 0 the brace of the unequal-diameter scaffold (异形结构…斜撑形式).
            Case "SH20111"
                ' blnSH has to be set before ShowMe because the form takes its layout from it when
                ' it opens. SH20111 sets 1 and SH20104 sets 0; the other SH ids leave blnSH as the
                ' last of these two set it.
                blnSH = 1 : frm = frmTriangleJSJ_SH : frmTriangleJSJ_SH.ShowMe()
            Case "SH20104"
                ' blnSH is not reset after the call, so it still holds 0 when frmTriangleJSJ_SH or
                ' its book reads it later, until SH20111 opens the form again.
                blnSH = 0 : frm = frmTriangleJSJ_SH : frmTriangleJSJ_SH.ShowMe()
            Case "SH20108"
                frm = frmTiaoDiaoJSJ_SH : frmTiaoDiaoJSJ_SH.ShowMe()
            Case "SH20103"
                frm = frmSmallLargeJSJ_SH : frmSmallLargeJSJ_SH.ShowMe()
            Case "SH20101"
                frm = frmKouJianJSJ_SH : frmKouJianJSJ_SH.ShowMe()
            Case "SH20109"
                frm = frmManTangJSJ_SH : frmManTangJSJ_SH.ShowMe()

            '////////////////模板//////////////////////
            Case "100181"
                frm = frmTemplateDesign : frmTemplateDesign.ShowMe()
            Case "10016"
                frm = frmPoleKCal : frmPoleKCal.ShowMe()
            Case "100161"
                frm = frmPoleNoCal : frmPoleNoCal.ShowMe()
            Case "100180"
                frm = frmWallMP : frmWallMP.ShowMe()
            Case "10017"
                frm = frmBeamZZCalcu_SH : frmBeamZZCalcu_SH.ShowMe()
            Case "10034"
                frm = frmBigBeamCM : frmBigBeamCM.ShowMe()
            Case "10021"
                frm = frmBeamA : frmBeamA.ShowMe()
            Case "10020"
                ' Ids 10020 and 10019 pass 0, so these forms get the layout numbered 0, unlike the
                ' forms above whose layouts are numbered from 1.
                frm = frmSupportBan : frmSupportBan.ShowMe(0)
            Case "10019"
                frm = frmSuportTemplate : frmSuportTemplate.ShowMe(0)
            Case "202006004"
                frm = frmBeamGZ : frmBeamGZ.ShowMe()
            Case "201901004"
                frm = frmLunKouBeamA : frmLunKouBeamA.ShowMe()
            Case "201901003"
                frm = frmLunKouZCJA : frmLunKouZCJA.ShowMe(1)
            Case "202006001"
                frm = frmLunKouBeamGZ : frmLunKouBeamGZ.ShowMe()
            Case "201706002"
                frm = frmWanKouBeam : frmWanKouBeam.ShowMe()
            Case "201706003"
                frm = frmWanKouZCJ : frmWanKouZCJ.ShowMe()
            Case "202006002"
                frm = frmWanKouBeamGZ : frmWanKouBeamGZ.ShowMe()
            Case "14007"
                frm = frmPanKouBeam : frmPanKouBeam.ShowMe()
            Case "14008"
                frm = frmPanKouZCJ : frmPanKouZCJ.ShowMe()
            Case "201801003"
                frm = frmPanKouBeam2018 : frmPanKouBeam2018.ShowMe()
            Case "202006003"
                frm = frmPanKouBeamGZ2018 : frmPanKouBeamGZ2018.ShowMe()
            Case "202108008"
                frm = frmPanKouBeam2021 : frmPanKouBeam2021.ShowMe()
            Case "202108009"
                frm = frmPanKouBeamGZ2021 : frmPanKouBeamGZ2021.ShowMe()
            Case "202108007"
                frm = frmPanKouZCJ2021 : frmPanKouZCJ2021.ShowMe()
            Case "202111005"
                frm = frmBJLunKouZCJA : frmBJLunKouZCJA.ShowMe(1)
            Case "202111006"
                frm = frmBJLunKouBeamA : frmBJLunKouBeamA.ShowMe()
            Case "202111007"
                frm = frmBJLunKouBeamGZ : frmBJLunKouBeamGZ.ShowMe()

            '////////////////塔吊基础//////////////////////
            Case "10001"
                frm = FRMPEGBASE_GF : FRMPEGBASE_GF.ShowMe()
            Case "30202"
                frm = frmOneBase_GF : frmOneBase_GF.ShowMe()
            Case "30204"
                frm = frmShiClingCalcu : frmShiClingCalcu.ShowMe()
            Case "100031"
                frm = frmPegSteady : frmPegSteady.ShowMe()

            '////////////////吊装、混凝土、临时设施、降排水、市政//////////////////////
            Case "10095"
                frm = frmDiaoDian : frmDiaoDian.ShowMe()
            Case "10006"
                frm = frmSlotSpace : frmSlotSpace.ShowMe()
            Case "10008"
                frm = frmPHBCommon : frmPHBCommon.ShowMe()
            Case "10027"
                frm = frmTempWater : frmTempWater.ShowMe()
            Case "10061"
                frm = frmPoleDicCalcu : frmPoleDicCalcu.ShowMe()
            Case "10022"
                frm = frmYongWater : frmYongWater.ShowMe()
            Case "S10101"
                ' Ids that start with a letter are matched as whole strings like the numeric ones;
                ' "S10101" and "10101" are different keys.
                frm = frmSingleBanPeg : frmSingleBanPeg.ShowMe()
            Case "S10305"
                frm = frmHangjiaPole : frmHangjiaPole.ShowMe()
            Case "S10403"
                frm = frmQianYinRope : frmQianYinRope.ShowMe()
            Case "S10701"
                frm = frmBaoPoGeneral : frmBaoPoGeneral.ShowMe()
            Case "S10702"
                frm = frmBaoPoGeneral_1 : frmBaoPoGeneral_1.ShowMe()

            '////////////////附录：参数表为对话框，关闭后才返回//////////////////////
            Case "10035"
                ' Both ids open frmAddendaRing, with layout 0 for 10035 and 2 for 10038. Because
                ' the table is a dialog, the call returns only after it closes, so gstrModType and
                ' the status-bar names are set after that point.
                frm = frmAddendaRing : frmAddendaRing.ShowMe(0)
            Case "10038"
                frm = frmAddendaRing : frmAddendaRing.ShowMe(2)

            '////////////////冬期施工//////////////////////
            Case "12001"
                frm = frmDJSG_CSWD : frmDJSG_CSWD.ShowMe()
            Case "12002"
                frm = frmDJSG_JRYH : frmDJSG_JRYH.ShowMe()
            Case "12003"
                frm = frmDJSG_TQRG : frmDJSG_TQRG.ShowMe()
            Case "12005"
                frm = frmDJSG_yWSYR : frmDJSG_yWSYR.ShowMe()
            Case "12008"
                frm = frmDJSG_MGMB : frmDJSG_MGMB.ShowMe()
            Case "12009"
                frm = frmDJSG_DRQF : frmDJSG_DRQF.ShowMe()
            Case "12010"
                frm = frmDJSG_DJJR : frmDJSG_DJJR.ShowMe()
            Case "12011"
                frm = frmDJSG_HWXF : frmDJSG_HWXF.ShowMe()
            Case "12012"
                frm = frmDJSG_CSDF : frmDJSG_CSDF.ShowMe()

            '////////////////施工方案//////////////////////
            Case "A11202"
                ' Scheme ids begin with "A", so a book saved from one of these windows is filed
                ' with a second field such as ",A11202", which the scheme book list uses to leave
                ' such books out.
                frm = frmDKouJianJSJ : frmDKouJianJSJ.ShowMe()
            Case "A11203"
                frm = frmXuanTiaoJSJ_FA : frmXuanTiaoJSJ_FA.ShowMe(1)
            Case "A11205"
                frm = frmXuanTiaoJSJ_FA : frmXuanTiaoJSJ_FA.ShowMe(2)
            Case "A11204"
                frm = frmXuanTiao : frmXuanTiao.ShowMe()
            Case "A11022"
                frm = frmPankouBeam_FA : frmPankouBeam_FA.ShowMe()
            Case "A11606"
                frm = frmBigMB : frmBigMB.ShowMe()
            Case "A11501"
                ' Each tower id from A11501 to A11506 has its own form, so the id alone fixes
                ' which tower window and caption appear.
                frm = frmTowerFA : frmTowerFA.ShowMe()
            Case "A11502"
                frm = frmTowerFA_Sa : frmTowerFA_Sa.ShowMe()
            Case "A11503"
                frm = frmTowerFA_ShiZi : frmTowerFA_ShiZi.ShowMe()
            Case "A11504"
                frm = frmTowerFA_FourPole : frmTowerFA_FourPole.ShowMe()
            Case "A11505"
                frm = frmTowerFA_ThreePole : frmTowerFA_ThreePole.ShowMe()
            Case "A11506"
                frm = frmTowerFA_SinglePole : frmTowerFA_SinglePole.ShowMe()
            Case "A11101"
                frm = frmLianXiuQiang : frmLianXiuQiang.ShowMe()
            Case "A11108"
                frm = frmSteelSupper : frmSteelSupper.ShowMe()
        End Select

        ' An unknown id returns before any global is written, so gstrModType, gFunName and
        ' gFunWinName keep the values of the window opened last.
        If frm Is Nothing Then
            Return Nothing
        End If

        ' A book saved from here is filed as gstrCurPro & gstrModType (AddCalcuBook): the project,
        ' then the id as its second field, which a scheme's book list (frmSelectBookOut) reads to
        ' take the project's books and leave out the schemes' own ("A…").
        gstrModType = "," & strKey

        ' The status bar shows the function (the window's caption, which ShowMe sets for the id's
        ' layout) and the project item that OpenNode recorded before the call.
        gFunName = frm.Text
        ' The item name is read at the moment the window opens; assigning a new string to
        ' gCurFileName later does not change gFunWinName.
        gFunWinName = gCurFileName
        ' The caller receives the default instance that is already shown, with the globals above
        ' set to match it.
        Return frm
    End Function

End Module
