' Routes a form to the routine that transfers its data, choosing by the form's Name in upper case
' and matching it against fixed lists of names. Each listed name hands blnToData and the form to
' one Data routine and returns at once. A few names return without any transfer, and names found
' in no list fall through to SetOtherParam. The shared flag gblnFilishData is cleared on entry and
' set True only when that fall-through path finishes. Any runtime error here, or one a called
' routine does not trap itself, lands in the handler and leaves the flag False.
Imports System.Data.SqlClient
Imports SGJSnet.mdlPublic
Imports TxTextControl
Imports Microsoft.VisualBasic.PowerPacks

Partial Module Data

    ''' <summary>
    ''' blnToData is not inspected here; it is passed unchanged to whichever routine is chosen.
    ''' clsForm is typed Object, so Name is resolved by late binding at run time, and an object with
    ''' no Name member raises an error that the handler below catches.
    ''' </summary>
    Public Sub UpdateData(ByVal blnToData As Boolean, ByVal clsForm As Object)

        ' This unstructured handler covers errors raised in this method and unhandled errors that
        ' bubble up from the routines called below. Callers therefore get no exception and must
        ' read gblnFilishData instead.
        On Error GoTo UpdateDataErr

        ' Cleared first so a caller never sees a True left over from an earlier call. Within this
        ' method only the fall-through path sets it back, so a branch that exits early leaves it
        ' False as far as this method is concerned.
        gblnFilishData = False


        ' UCase makes the match case-insensitive, so a form named frmDefaultNew still matches
        ' FRMDEFAULTNEW. That form gets no transfer at all.
        Select Case UCase(clsForm.Name)
            Case "FRMDEFAULTNEW"
                Exit Sub
        End Select

        ' These two forms also return without transferring data and without reaching
        ' SetOtherParam.
        Select Case UCase(clsForm.Name)
            Case "FRMPROINFO", "FRMJISUANBW"


                Exit Sub
        End Select


        ' The Select blocks run in order and every matching branch ends in Exit Sub. A name listed
        ' in more than one block is therefore handled only by the first block that lists it.
        ' Within one Select Case, likewise, only the first matching Case runs.
        Select Case UCase(clsForm.Name)
            Case "FRMBEAMA" '柱式台身及扶壁框架式桥墩重力式U型桥台验算
                UpdateDataGeneralMJ(blnToData, clsForm)
                Exit Sub

            ' For example, a form named frmWindPower becomes FRMWINDPOWER, matches this list and
            ' goes to UpdateDataSavage. It then skips every later block as well as SetOtherParam.
            Case "FRMGEGOU", "FRMGEGOUPEG", "FRMTHREEPEGBASE", "FRMONEPEGBASE", "FRMSHIBEAMBASE", "FRMBEAMBANTOWER", "FRMCLINGCALCU", "FRMSHICLINGCALCU", "FRMCLING", _
"FRMYUMAIJIAN", "FRMWINDPOWER", "FRMWINDPOWER_TD", "FRMTOWERSTEADY", "FRMBASESUPPORTCALCU", "FRMPEGSTEADY", "FRMBASESEDIMENTATION", "FRMPEGSEDIMENTATION", "FRMBASESIZE"
                UpdateDataSavage(blnToData, clsForm)
                Exit Sub
        End Select


        ' Each Case hands the form to exactly one routine for its group. A new form needs its
        ' upper-case Name added to a list here, or it silently falls through to SetOtherParam.
        Select Case UCase(clsForm.Name)
            Case "FRMPEGBASE", "FRMBEAMBASE", "FRMTHREEBASE_GF", "FRMSAVAGEBASE", "FRMONEBASE_GF", "FRMBEAMBASE_Z", "FRMPEGBASE_GF", "FRMPEGBASE_STEEL"

                UpdateDataSavage1(blnToData, clsForm)

                Exit Sub


            Case "FRMSLITCONTROL", "FRMWATER2HOT", "FRMMAXTEMDIF", "FRMLIMITEELONGATE", "FRMTEMPLATECONTROL", "FRMSLITWYSHCONTROL", "FRMSLITWYSQCONTROL", "FRMHEARTTEMPLATE", "FRMSLOTSPACE", "FRMDISPLACECALCU", "FRMCALCUET", "FRMSHRINKTEM"
                UpdateDataBigConcrete(blnToData, clsForm)
                Exit Sub

            Case "FRMPHBCOMMON", "FRMBZC", "FRMTLLCONCRETE", "FRMBSCONCRETE", "FRMSANDTYPE"
                UpdateDataConcrete(blnToData, clsForm)
                Exit Sub

            Case "FRMPOLEKCAL", "FRMPOLENOCAL", "FRMBEAMZZCALCU", "FRMSUPPORTCON", "FRMWALLZCCALCU", "FRMTEMPLATEDESIGN", "FRMBOLTDISADJUST", "FRMMATTERSELECT", _
                     "FRMDOORBANTEMPLATE", "FRMDOORBEAMTEMPLATE", "FRMTOPMATTERSEL", "FRMBIGBEAMCM", "FRMWALLMP", "FRMDI", "FRMGANGMU", "FRMPAMOLUOSAN", "FRMCONCRETEYLCAL"
                UpdateDataTemplate(blnToData, clsForm)
                Exit Sub

            Case "FRMSUPORTTEMPLATE", "FRMSUPPORTBEAM", "FRMSUPPORTBEAMGZ", "FRMUNLOADMATTER", "FRMUNLOADMATTERL", "FRMSTEELWELL", "FRMKOUJIANJSJ", "FRMPANKOUJSJ", "FRMPANKOUBEAM", _
                "FRMPANKOUBEAM", "FRMPANKOUZCJ", "FRMPANKOUMANTANG", "FRMCLINGJSJ", "FRMCLINGJSJ_YN", "FRMNACELLE", "FRMSUPORTPOLEJM", "FRMSUPORTPOLEDRAW", "FRMXUANTIAOJSJ", _
                "FRMGGXUANTIAOJSJ", "FRMXUANTIAOJSJMORE", "FRMWOODSUPORTJS", "FRMXUANTIAOXINGANG", "FRMDOORSPEC", "FRMDOORMANTANG", "FRMDOORBASEPARAM", "FRMMUFANGPARAM", _
                "FRMCALCΜZ", "FRMCALCΜS", "FRMFENG", "FRMSUPPORTBAN"
                UpdateDataSupport(blnToData, clsForm)
                Exit Sub

            Case "FRMLUNKOUJSJ", "FRMLUNKOUZCJ", "FRMLUNKOUBEAM", "FRMDBPANKOUJSJ2021", "FRMDBPANKOUZCJ2021", "FRMDBPANKOUBEAM2021", _
                "FRMBJLUNKOUJSJ", "FRMBJLUNKOUXT", _
                "FRMBJLUNKOUMANTANG", "FRMBJLUNKOUZCJA", "FRMBJLUNKOUBEAMA", "FRMBJLUNKOUBEAMGZ",
                "FRMLUNKOUZCJA", "FRMLUNKOUBEAMA", "FRMLUNKOUBEAMGZ"
                UpdateDataLunKouJSJ(blnToData, clsForm)
                Exit Sub

            Case "FRMWANKOUJSJ", "FRMWANKOUZCJ", "FRMWANKOUBEAM", "FRMWANKOUBEAMGZ"
                UpdateDataWanKouJSJ(blnToData, clsForm)
                Exit Sub

            Case "FRMPANKOUBEAM2018", "FRMPANKOUBEAMGZ2018"
                UpdateDataPanKouJSJ(blnToData, clsForm)
                Exit Sub

            Case "FRMPANKOUJSJ2021", "FRMPANKOUXT2021", "FRMPANKOUZCJ2021", "FRMPANKOUMANTANG2021", "FRMPANKOUBEAM2021", "FRMPANKOUBEAMGZ2021"
                UpdateDataPanKouJSJ2021(blnToData, clsForm)
                Exit Sub
            Case "FRMUNLOADMATTERTBEAM"
                UpdataDataUnLoadMatter2023(blnToData, clsForm)
                    Exit Sub
            Case "FRMXUANTIAO_P", "FRMPAJIA", "FRMWORKINGLOAD", "FRMWORKINGLOAD2", "FRMSANJIAOPAJIA", "FRMLIANQ" '盘扣选项
                UpdateDataJsJ(blnToData, clsForm)
                Exit Sub




            Case "FRMYONGWATER", "FRMCALCUR", "FRMFILTERLONGCALCU",
                  "FRMWATERDOWNLONG", "FRMWELLNUMBER", "FRMCALCURO"

                UpdateDataWater(blnToData, clsForm)
                Exit Sub

            Case "FRMTEMPPOWER", "FRMTEMPWATERMACHINE", "FRMTEMPWATERLIVE", "FRMTEMPWATERLIVEAREA", "FRMTEMPWATER",
          "FRMMATTERSTORE", "FRMSUPORTWARM", "FRMWARMK", "FRMPOLEDICCALCU", "FRMTEMPWATERFIRE", "FRMTEMPWATERPROJECT"

                UpdateDataTempFixing(blnToData, clsForm)
                Exit Sub

            Case "FRMSTEELSUPPORT", "FRMSTEELCALCU", "FRMJUBU", "FRMCHONGQIE", "FRMJOINERCALCU"

                UpdateDataSteel(blnToData, clsForm)
                Exit Sub

            Case "FRMROPETOOLCALU", "FRMSLIPVEHICLE", "FRMWINDLASSCALCU", "FRMAUCHORCALCU", "FRMDIAODIAN", "FRMSUSPENDTOOL"

                UpdateDataSuspendLoad(blnToData, clsForm)
                Exit Sub
            Case "FRMSUPPORTBEAM_FA", "FRMDKOUJIANJSJ", "FRMDWANKOUJSJ", "FRMXUANTIAOJSJ_FA", "FRMXUANTIAO", "FRMBIGMB", "FRMPAMO", "FRMPROINFO_MB"
                UpdateData_FA(blnToData, clsForm)
                Exit Sub
            Case "FRMLBBASEGJ", "FRMSABASEGJ", "FRMGEGOU", "FRMBASEGJ_FOURPOLE", "FRMGANGBANPOLE", "FRMSTEELSUPPER", "FRMMAOGANG", "FRMLIANXIUQIANG", _
             "FRMLONGMEN", "FRMTUDINGQIANG", "FRMLONGMEN", "FRMPARAMDIS", "FRMDOWNWATER", "FRMBASEGJ_SHIZI"
                UpdateData_FA1(blnToData, clsForm)
                Exit Sub
            Case "FRMTOWERFA", "FRMTOWERFA", "FRMTOWERFA_SA", "FRMTOWERFA_SHIZI", "FRMTOWERFA_FOURPOLE", "FRMTOWERFA_THREEPOLE", "FRMTOWERFA_SINGLEPOLE", "FRMPROINFO_MB"
                UpdateData_FA2(blnToData, clsForm)
                Exit Sub
            Case "FRMDINGGUANTUYA", "FRMCHENJINGONE", "FRMCHENJINGDOWNCHECKING", "FRMCHENJINGSTRENGTH", "FRMCHENJINGWATERCAL", "FRMCHENJINGSTABILITY", "FRMCHENJINGBOTTOMDEAL",
                "FRMCHENJINGFLOTATIVE", "FRMCHENJINGBASE", "FRMCHENJING", "FRMBOXBEAMJS", "FRMBOXBEAMJSWK"
                UpdataDataZheJiang(blnToData, clsForm)
                Exit Sub
            Case "FRMSINGLEBANPEG", "FRMSOILROCK", "FRMLIANHUANGECANG"
                UpdateDataWY(blnToData, clsForm)
                Exit Sub
            Case "FRMXINGGANGPOLE", "FRMHANGJIAPOLE"
                UpdateDataPole(blnToData, clsForm)
                Exit Sub
            Case "FRMMAINROPE", "FRMKOUROPE", "FRMQIANYINROPE", "FRMQIZHONGROPE", "FRMLONGMENJS"
                UpdateDataRope(blnToData, clsForm)
                Exit Sub
            Case "FRMBIANPOLINE", "FRMBIANPOCIRCLE", "FRMBIANPOBREAK", "FRMBIANPOMAOGAN", "FRMBIANPOMAOPEN"
                UpdateDataBianPo(blnToData, clsForm)
                Exit Sub
            Case "FRMBAOPOGENERAL", "FRMBAOPOGENERAL_1", "FRMBAOPOSAFE", "FRMBAOPOCONTROL"
                UpdataDataBaoPo(blnToData, clsForm)
                Exit Sub
            Case "FRMSUIDAOELECTROLIGHT", "FRMSUIDAOWINDWATER", "FRMSUIDAOZHICHENG"
                UpdataDataSuiDao(blnToData, clsForm)
                Exit Sub
            Case "FRMCONCRETEYLCAL_SH", "FRMSUPPORTBEAM_SH", "FRMSUPPORTBEAM_ZJ", "FRMSUPORTTEMPLATE_SH", "FRMSUPPORTBAN_SH", "FRMKOUJIANJSJ_SH", "FRMMANTANGJSJ_SH",
                "FRMXIEDAOJSJ_SH", "FRMTIAODIAOJSJ_SH", "FRMSINGLEPOLEJSJ_SH", "FRMSMALLLARGEJSJ_SH", "FRMTRIANGLEJSJ_SH"
                UpdateDataSH(blnToData, clsForm)
                Exit Sub
            Case "FRMLIFT"
                UpdateData2015(blnToData, clsForm)
                Exit Sub
            Case "FRMFLOORSUPPORT"
                UpdateDataFloorSupport(blnToData, clsForm)
                Exit Sub
            Case "FRMALUMBAN", "FRMALUMBEAM"
                UpdateDataLMB(blnToData, clsForm)
                Exit Sub
        End Select


        ' Reached only by names that match no list above, including any form whose name was never
        ' added. SetOtherParam receives the same two arguments the dedicated routines get.
        SetOtherParam(blnToData, clsForm)

        ' Raised only after SetOtherParam returns without error, so True means the fall-through
        ' transfer completed.
        gblnFilishData = True
        Exit Sub
' Control arrives here only on a runtime error. Execution then leaves through End Sub with no
' Resume, so the error is swallowed rather than rethrown.
UpdateDataErr:

        ' Set False again so the failure is reported through the flag, which is the only sign of
        ' the error a caller receives.
        gblnFilishData = False

    End Sub


End Module
