' Builds a calculation report by choosing a writer class from the upper-cased Name of the form
' object it is given. WriteBook first stores the form and the config path in fields, then runs at
' most one Select branch. Each branch creates a new writer, calls one write method with the
' application folder plus a trailing backslash and the result of getCFGPath(), and then sets the
' reference to Nothing. A form name that matches no Case produces no output and no error.
Imports System.Math
Imports System.IO
Partial Public Class Jsj_ShiZheng_All
    Inherits ClsBK
    ''' <summary>
    ''' Holds the strCFG_Path from the latest WriteBook call; the shown code only assigns it.
    ''' </summary>
    Private strBmpPath As String
    ''' <summary>
    ''' Keeps the latest form so the sedimentation branches and some ChenJing branches can pass it
    ''' on to their writer.
    ''' </summary>
    Private mclsForm As Object
    ''' <summary>
    ''' clsForm is typed Object, so clsForm.Name is bound late and only resolved at run time; an
    ''' object without a Name member fails at that point.
    ''' </summary>
    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String, ByVal clsForm As Object)
        ' Both fields are set before the Select so any branch that passes mclsForm sees the
        ' current form and not the one from an earlier call.
        mclsForm = clsForm
        strBmpPath = strCFG_Path

        ' UCase makes the match case-insensitive, so a form named "frmBaoPoGeneral" still selects
        ' the "FRMBAOPOGENERAL" branch.
        Select Case UCase(clsForm.Name)

            Case "FRMBAOPOGENERAL"
                Dim clsBaoPo As New BaoPoGeneral
                clsBaoPo.WriteBaoPoGeneral(app.path() & "\", getCFGPath())
                ' Each branch makes a fresh writer and drops it after one call, so no writer state
                ' carries over between WriteBook calls.
                clsBaoPo = Nothing

            Case "FRMBAOPOGENERAL_1"
                Dim clsBaoPo As New BaoPoGeneral_1
                clsBaoPo.WriteBaoPoGeneral(app.path() & "\", getCFGPath())
                clsBaoPo = Nothing

            Case "FRMBAOPOCONTROL"
                Dim clsBaoPo As New BaoPoControl  '增加一个新窗体，调用新的窗体文件，写入报告书
                clsBaoPo.WriteBaoPoControl(app.path() & "\", getCFGPath())
                clsBaoPo = Nothing

            Case "FRMBAOPOSAFE"
                Dim clsBaoPo As New BaoPoSafe    '青海 建筑围护结构 安全文明施工费保证金确定
                clsBaoPo.WriteBaoPoSafe(app.path() & "\", getCFGPath())
                clsBaoPo = Nothing

            Case "FRMSUIDAOWINDWATER"
                Dim clssuidao As New SuiDaoWindWater
                clssuidao.WriteSuiDaoWind(app.path() & "\", getCFGPath())
                clssuidao = Nothing

            Case "FRMSUIDAOELECTROLIGHT"
                Dim clssuidao As New SuiDaoElectroLight
                clssuidao.WriteSuiDaoElectro(app.path() & "\", getCFGPath())
                clssuidao = Nothing
            Case "FRMBOXBEAMJSWK"
                Dim clsboxBeam As New Szjs_JssBoxBeam
                clsboxBeam.WriteBoxBeamBook(app.path() & "\", getCFGPath())
                ' Only the box-beam branch adds text itself: after that writer finishes, and only
                ' when gblnOpt is True, it appends one conclusion line through WriteW.
                If gblnOpt = True Then
                    WriteW("变截面箱梁模板和支撑体系计算满足要求！", True, True, True)
                End If
                clsboxBeam = Nothing

            ' These four branches share Szjs_JssBianPo and differ only in which write method they
            ' call.
            Case "FRMBIANPOLINE"
                Dim clsSzjs_Jss As New Szjs_JssBianPo
                clsSzjs_Jss.WriteLineBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMBIANPOBREAK"
                Dim clsSzjs_Jss As New Szjs_JssBianPo
                clsSzjs_Jss.WriteBreakBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMBIANPOMAOGAN"
                Dim clsSzjs_Jss As New Szjs_JssBianPo
                clsSzjs_Jss.WriteMaoGanBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMBIANPOMAOPEN"
                Dim clsSzjs_Jss As New Szjs_JssBianPo
                clsSzjs_Jss.WriteMaoPenBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMDINGGUANTUYA"
                Dim clsSzjs_Jss As New Szjs_JssDingguan
                clsSzjs_Jss.WriteDingGuanBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMXINGGANGPOLE"
                Dim clsSzjs_Jss As New XingGangPole
                clsSzjs_Jss.WriteXingGangPole(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMHANGJIAPOLE"
                Dim clsSzjs_Jss As New HangJiaPole
                clsSzjs_Jss.WriteHangJiaPole(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMSINGLEBANPEG"
                Dim clsSzjs_Jss As New Szjs_JssBanPeg
                clsSzjs_Jss.Write_Book(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMSOILROCK"
                Dim clsSzjs_Jss As New Jss_TSWY
                clsSzjs_Jss.WriteBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMLIANHUANGECANG"
                Dim clsSzjs_Jss As New Jss_GeCangWY
                clsSzjs_Jss.WriteBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            ' These four rope forms also share one class, Jss_Rope, and each calls its own write
            ' method.
            Case "FRMMAINROPE"
                Dim clsSzjs_Jss As New Jss_Rope
                clsSzjs_Jss.WriteMainRopeBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMKOUROPE"
                Dim clsSzjs_Jss As New Jss_Rope
                clsSzjs_Jss.WriteKouRopeBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMQIANYINROPE"
                Dim clsSzjs_Jss As New Jss_Rope
                clsSzjs_Jss.WriteQianYinRopeBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing
            Case "FRMQIZHONGROPE"
                Dim clsSzjs_Jss As New Jss_Rope
                clsSzjs_Jss.WriteQiZhongRopeBook(app.path() & "\", getCFGPath())
                clsSzjs_Jss = Nothing

            Case "FRMBASESEDIMENTATION"
                Dim clsSzjs_Jss As New Jss_Base
                ' Unlike most branches, this writer also receives the stored form as a third
                ' argument.
                clsSzjs_Jss.WriteBook(app.path() & "\", getCFGPath(), mclsForm)
                clsSzjs_Jss = Nothing

            ' This branch makes the same call as the one above, with the same three arguments.
            Case "FRMPEGSEDIMENTATION"
                Dim clsSzjs_Jss As New Jss_Base
                clsSzjs_Jss.WriteBook(app.path() & "\", getCFGPath(), mclsForm)
                clsSzjs_Jss = Nothing

            ' Three form names share one branch, and each of them passes mclsForm as the third
            ' argument.
            Case "FRMCHENJINGDOWNCHECKING", "FRMCHENJINGSTRENGTH", "FRMCHENJINGONE"
                Dim clsjj As New Szjs_JssChenjing
                clsjj.WriteChenJingBook(app.path & "\", getCFGPath, mclsForm)
                clsjj = Nothing
            Case "FRMCHENJINGWATERCAL", "FRMCHENJINGSTABILITY", "FRMCHENJINGBOTTOMDEAL"
                Dim clsjj As New Szjs_JssChenjing
                ' These forms pass an empty string in place of the form object but otherwise call
                ' the same writer method.
                clsjj.WriteChenJingBook(app.path & "\", getCFGPath, "")
                clsjj = Nothing

            Case "FRMCHENJINGFLOTATIVE", "FRMCHENJINGBASE"
                Dim clsjj As New Szjs_JssChenjing
                clsjj.WriteChenJingBook(app.path & "\", getCFGPath, "")
                clsjj = Nothing
        End Select

    End Sub



End Class
