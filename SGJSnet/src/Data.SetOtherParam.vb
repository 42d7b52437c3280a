' Routes a form to the routines that carry its parameter controls to or from data, picking them by
' the form's runtime name. Because clsForm is typed Object, every member such as Name or
' FrmTopMatterSel1 is resolved by late binding when the line runs. Each branch forwards blnToData
' unchanged, so one call shares a single direction across all the helpers it makes.
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraBars

Partial Module Data
    ''' <summary>
    ''' Takes any form object. The direction flag is never read here; it only decides what the
    ''' called helpers do. A form whose name matches no Case falls through with no call and no
    ''' error.
    ''' </summary>
    Private Sub SetOtherParam(ByVal blnToData As Boolean, ByVal clsForm As Object) 'modify 20180730
        ' UCase makes the match ignore case: a form named "frmBeamBase" becomes "FRMBEAMBASE" and
        ' hits that label. This works only because every Case label is written in capitals.
        Select Case UCase(clsForm.Name)
            Case "FRMPEGBASE_GF"
                ' Each wind-power base form exposes the same child member FrmWindPower_TD1. If a
                ' listed form lacks it, late binding throws at runtime.
                Call SetControl(blnToData, clsForm.FrmWindPower_TD1)
            Case "FRMPEGBASE_STEEL"
                Call SetControl(blnToData, clsForm.FrmWindPower_TD1)
            Case "FRMSAVAGEBASE"
                Call SetControl(blnToData, clsForm.FrmWindPower_TD1)
            Case "FRMTHREEBASE_GF" 'modify 20180904
                Call SetControl(blnToData, clsForm.FrmWindPower_TD1)
            Case "FRMONEBASE_GF" 'modify 20190110
                Call SetControl(blnToData, clsForm.FrmWindPower_TD1)
            Case "FRMBEAMBASE" 'modify 20190320
                Call SetControl(blnToData, clsForm.FrmWindPower_TD1)
            Case "FRMBEAMBASE_Z"
                Call SetControl(blnToData, clsForm.FrmWindPower_TD1)
            Case "FRMXUANTIAOJSJ_FA"
                ' These scaffold forms must expose both FrmSuportPoleDraw1 and FrmSuportPoleJM1.
                ' SetLaGan runs first, then SetZhiGan, each on its own child.
                Call SetLaGan(blnToData, clsForm.FrmSuportPoleDraw1)
                Call SetZhiGan(blnToData, clsForm.FrmSuportPoleJM1)
            Case "FRMBJLUNKOUXT"
                Call SetLaGan(blnToData, clsForm.FrmSuportPoleDraw1)
                Call SetZhiGan(blnToData, clsForm.FrmSuportPoleJM1)
            Case "FRMXUANTIAOJSJMORE"
                Call SetLaGan(blnToData, clsForm.FrmSuportPoleDraw1)
                Call SetZhiGan(blnToData, clsForm.FrmSuportPoleJM1)
            Case "FRMGGXUANTIAOJSJ", "FRMTIAODIAOJSJ_SH"
                Call SetLaGan(blnToData, clsForm.FrmSuportPoleDraw1)
                Call SetZhiGan(blnToData, clsForm.FrmSuportPoleJM1)
            Case "FRMXUANTIAOXINGANG" 'modify 20180412
                Call SetZhiGan(blnToData, clsForm.FrmSuportPoleJM1)
            ' This group and the ones down to FRMSUPPORTBEAM_FA call both selector routines in the
            ' same order. They differ only in the names they match.
            Case "FRMSUPPORTBAN", "FRMSUPORTTEMPLATE", "FRMLUNKOUZCJ", "FRMWANKOUZCJ", "FRMPANKOUZCJ"
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
                Call SetSecondMatterSel(blnToData, clsForm.FrmSecondMatterSel1)
            Case "FRMSUPPORTBEAM", "FRMSUPPORTBEAMGZ", "FRMLUNKOUBEAM", "FRMWANKOUBEAM", "FRMWANKOUBEAMGZ", "FRMPANKOUBEAM", "FRMPANKOUBEAM2018", "FRMPANKOUBEAMGZ2018", "FRMLUNKOUZCJA", "FRMLUNKOUBEAMA", "FRMLUNKOUBEAMGZ"
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
                Call SetSecondMatterSel(blnToData, clsForm.FrmSecondMatterSel1)
            Case "FRMPANKOUZCJ2021", "FRMPANKOUBEAM2021", "FRMPANKOUBEAMGZ2021"
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
                Call SetSecondMatterSel(blnToData, clsForm.FrmSecondMatterSel1)
            Case "FRMBJLUNKOUZCJA", "FRMBJLUNKOUBEAMA", "FRMBJLUNKOUBEAMGZ"
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
                Call SetSecondMatterSel(blnToData, clsForm.FrmSecondMatterSel1)
            Case "FRMUNLOADMATTER" 'modify 20180927
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
                Call SetSecondMatterSel(blnToData, clsForm.FrmSecondMatterSel1)
            ' These pole forms use only the second selector, so they need not expose
            ' FrmTopMatterSel1.
            Case "FRMPOLEKCAL", "FRMPOLENOCAL"
                Call SetSecondMatterSel(blnToData, clsForm.FrmSecondMatterSel1)
            Case "FRMSUPPORTBEAM_FA"
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
                Call SetSecondMatterSel(blnToData, clsForm.FrmSecondMatterSel1)
            ' From here to FRMSUPORTTEMPLATE_SH only the top selector is handled, so
            ' FrmSecondMatterSel1 is never touched.
            Case "FRMDOORBEAMTEMPLATE" 'modify 20200611
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
            Case "FRMDOORBANTEMPLATE" 'modify 20200612
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
            Case "FRMSUPPORTBEAM_SH", "FRMSUPPORTBEAM_ZJ"
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
            Case "FRMSUPPORTBAN_SH" 'modify 20201126
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
            Case "FRMSUPORTTEMPLATE_SH" 'modify 20201126
                Call SetMatterSel(blnToData, clsForm.FrmTopMatterSel1)
            Case "FRMKOUJIANJSJ", "FRMPANKOUJSJ2021" '20210615增加
                ' SetLianQiangJian gets the whole form instead of one child member.
                Call SetLianQiangJian(blnToData, clsForm)
            Case "FRMXUANTIAOJSJ", "FRMPANKOUXT2021"
                ' This branch combines the form-level call with the two pole-child calls used for
                ' the scaffold forms above.
                Call SetLianQiangJian(blnToData, clsForm)
                Call SetLaGan(blnToData, clsForm.FrmSuportPoleDraw1)
                Call SetZhiGan(blnToData, clsForm.FrmSuportPoleJM1)
        End Select
    End Sub
End Module
