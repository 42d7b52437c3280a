' Produces a Word calculation book for the calling form, chosen by that form's upper-cased Name.
' WriteBook first records the config and work paths. For some forms it asks for a book choice and
' stops if none is made. It then checks that the template is not open in Word and picks document
' names for the form. It calls that form's writer while a wait dialog shows, then hands WordApp to
' MdiMain to display.
Imports System.IO
Imports System.Data.OleDb
Imports TXTextControl

Partial Public Class clsCalcuOutPutOffice

    Private PowerBmp As New InsertBmp
    ''' <summary>
    ''' Word instance that WriteBook assigns to MdiMain.gObj at the end, so it is what the user
    ''' sees.
    ''' </summary>
    Private WordApp As New clsWordApp
    Private strDataPath As String

    ''' <summary>
    ''' Set from strCFG_Path on every WriteBook call, before any writer runs.
    ''' </summary>
    Private strBmpPath As String
    Private DJSGtem As Short
    Private strFileName As String
    Private intFileNum As Short
    Private strPara As String
    Private mclsForm As Object '窗体变量
    Private Const PI As Double = 3.14159



    ''' <summary>
    ''' The three document names are reset on each call. strFile2 and strFile3 may then be replaced
    ''' for the current form before its writer runs.
    ''' </summary>
    Private strFile1 As String
    Private strFile2 As String
    Private strFile3 As String


    Public Sub New()

    End Sub

    Public Sub WriteBook(ByVal strCFG_Path As String, ByVal strWork_Path As String _
        , ByVal clsForm As Object)
        ' When a step fails, the wait dialog is closed and the error is reported instead of
        ' showing Word.
        On Error GoTo ErrHandler

        strBmpPath = strCFG_Path
        strDataPath = strWork_Path

        ' Cleared so that a choice left over from an earlier call is not mistaken for a new one.
        gstrSelected = ""

        ' Only these forms show the selection dialog. Other forms, such as FRMLIANXIUQIANG, go
        ' straight on to generation.
        If UCase(clsForm.Name) = "FRMDKOUJIANJSJ" _
            Or UCase(clsForm.Name) = "FRMDWANKOUJSJ" _
            Or UCase(clsForm.Name) = "FRMXUANTIAO" _
            Or UCase(clsForm.Name) = "FRMPAMO" _
            Or UCase(clsForm.Name) = "FRMTOWERFA" _
            Or UCase(clsForm.Name) = "FRMTOWERFA_SA" _
            Or UCase(clsForm.Name) = "FRMTOWERFA_SHIZI" _
            Or UCase(clsForm.Name) = "FRMTOWERFA_FOURPOLE" _
            Or UCase(clsForm.Name) = "FRMTOWERFA_THREEPOLE" _
            Or UCase(clsForm.Name) = "FRMTOWERFA_SINGLEPOLE" _
            Or UCase(clsForm.Name) = "FRMSUPPORTBEAM_FA" _
            Or UCase(clsForm.Name) = "FRMBIGMB" _
            Or UCase(clsForm.Name) = "FRMXUANTIAOJSJ_FA" _
            Then

            frmSelectBookOut.ShowMe()
            ' "-00" or an empty value means nothing was chosen. The method returns before the wait
            ' dialog is created.
            If gstrSelected = "-00" Or gstrSelected = "" Then
                Exit Sub
            End If

        ElseIf UCase(clsForm.Name) = "FRMCLINGJSJ_YN" Then
        End If


        ' Returns early if the template under the application path is already open in Word, before
        ' any data work starts.
        If WordIsOpen(app.path + "\TmpBook.dotx") Then
            MsgBox("TmpBook.dotx文件已打开，请关闭!")
            Exit Sub
        End If


        ' Defaults used by any form the Select Case below does not override, such as
        ' FRMCLINGJSJ_YN.
        strFile1 = "10101.docx"

        strFile2 = "10201.docx"

        strFile3 = "10241.docx"


        ' Lets pending UI messages, such as the closing selection dialog, be processed before the
        ' wait dialog appears.
        Application.DoEvents()

        Waitdlg = New DevExpress.Utils.WaitDialogForm("请稍候，正在组织数据...", MdiMain.AppTitle)


        ' A form name with no matching Case calls no writer, but Word is still activated and shown
        ' afterwards.
        Select Case UCase(clsForm.Name)
            Case "FRMLIANXIUQIANG"
                strFile2 = "10202.docx"
                strFile3 = "10242.docx"


                WriteDanGuiHuaNew()
            Case "FRMDKOUJIANJSJ"
                strFile2 = "10209.docx"
                strFile3 = "10249.docx"

                WriteKouJianJSJNetNew()

            Case "FRMDWANKOUJSJ"
                strFile2 = "10213.docx"
                strFile3 = "10253.docx"

                WriteWanKouJSJNetNew()

            Case "FRMTUDINGQIANG"
                strFile2 = "10206.docx"
                strFile3 = "10246.docx"

                WriteTuDingQiangNew()

            Case "FRMXUANTIAO"
                strFile2 = "10214.docx"
                strFile3 = "10254.docx"

                WriteXuanTiaoNew()
            Case "FRMPAMO"
                strFile2 = "10211.docx"
                strFile3 = "10251.docx"

                WritePaMONew()

            Case "FRMDOWNWATER"
                strFile2 = "10207.docx"
                strFile3 = "10247.docx"

                WriteDownWaterNew()
            Case "FRMGANGBANPOLE"
                strFile2 = "10203.docx"
                strFile3 = "10243.docx"


                WriteGangBanNew()
            Case "FRMSTEELSUPPER"
                strFile2 = "10204.docx"
                strFile3 = "10244.docx"


                WriteSteelSupperNew()
            Case "FRMMAOGANG"
                strFile2 = "10205.docx"
                strFile3 = "10245.docx"

                WriteMaoGangNew()
            Case "FRMLONGMEN"
                strFile2 = "10208.docx"
                strFile3 = "10248.docx"

                WriteLongMenNew()

            Case "FRMTOWERFA"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"

                WriteTowerFANew()

            ' All six tower variants share the same pair of documents and differ only in the
            ' writer they call.
            Case "FRMTOWERFA_SA"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"

                WriteTowerFA_SANew()


            Case "FRMTOWERFA_SHIZI"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"

                WriteTowerFA_ShiZiNew()

            Case "FRMTOWERFA_FOURPOLE"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"

                WriteTowerFA_FourPoleNew()


            Case "FRMTOWERFA_THREEPOLE"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"

                WriteTowerFA_ThreePoleNew()

            Case "FRMTOWERFA_SINGLEPOLE"
                strFile2 = "10212.docx"
                strFile3 = "10252.docx"

                WriteTowerFA_SinglePoleNew()
            Case "FRMSUPPORTBEAM_FA"
                strFile2 = "10210.docx"
                strFile3 = "10250.docx"

                WriteSupportBeamNetNew()
            Case "FRMBIGMB"
                ' Sets the same values as the defaults, so FRMBIGMB ends up with the default
                ' names.
                strFile2 = "10201.docx"
                strFile3 = "10241.docx"


                WriteBigMBNetNew()
            Case "FRMXUANTIAOJSJ_FA"

                strFile2 = "10214.docx"
                strFile3 = "10254.docx"

                WriteXUANTIAOJSJNetNew()

            Case "FRMCLINGJSJ_YN"

                WritePaJia_YN()

        End Select


        If (Not gblnWordBookOut) Then

        End If


        ' Closed on the normal path. The error handler closes it on the failure path.
        Waitdlg.Close()


        ' gObj is used late-bound, so WordApp.Activate and visible are resolved at run time.
        MdiMain.gObj = WordApp
        MdiMain.gObj.WordApp.Activate()
        MdiMain.gObj.WordApp.visible = 0
        MdiMain.gObj.WordApp.visible = 1
        ' Keeps the success path from falling through into the error handler.
        Exit Sub

ErrHandler:
        ' Checked because an error raised before the dialog is created leaves Waitdlg as Nothing
        ' or as an already-closed earlier dialog.
        If Not Waitdlg Is Nothing AndAlso Not Waitdlg.IsDisposed Then Waitdlg.Close()
        MsgBox("生成计算书出错：" & Err.Description)

    End Sub


End Class
