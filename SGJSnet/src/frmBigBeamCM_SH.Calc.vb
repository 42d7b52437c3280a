' Keeps a preview picture in step with the beam inputs and runs the external calculation for this
' form. Most handlers call DrawWMFPic when a field loses focus, changes value or gets a new combo
' selection. Calc validates the inputs and checks one spacing rule, then saves the form data and
' runs JS.exe, waiting for it to finish. If the engine leaves CAL_XXXX.DAT behind, Calc writes the
' output and then deletes that file and the other intermediate data and picture files. Because
' CAL_XXXX.DAT is removed both before the run and after the output, its presence after the engine
' exits marks a result from that run.
Imports TxTextControl
Imports DevExpress.XtraEditors.Controls
Imports System.IO

Partial Public Class frmBigBeamCM_SH : Inherits BaseForm

    Private Sub TextEdit5_Leave(sender As Object, e As EventArgs) Handles TextEdit5.Leave
        Call DrawWMFPic()
    End Sub

    Private Sub SpinEdit1_Leave(sender As Object, e As EventArgs) Handles SpinEdit1.Leave
        Call DrawWMFPic()
    End Sub

    Private Sub TextEdit8_Leave(sender As Object, e As EventArgs) Handles TextEdit8.Leave
        ' Full-width commas are turned into ASCII commas before the redraw, so a value such as
        ' "1，2" reaches DrawWMFPic as "1,2".
        TextEdit8.Text = TextEdit8.Text.Replace("，", ",")
        Call DrawWMFPic()
    End Sub

    Private Sub ComboBoxEdit5_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit5.SelectedIndexChanged
        Call DrawWMFPic()
    End Sub

    Private Sub TextEdit10_Leave(sender As Object, e As EventArgs) Handles TextEdit10.Leave
        Call DrawWMFPic()
    End Sub

    ''' <summary>
    ''' This handler and the other EditValueChanged handlers redraw on each change while the user
    ''' types, whereas the Leave handlers redraw only when focus moves away.
    ''' </summary>
    Private Sub TextEdit11_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit11.EditValueChanged
        Call DrawWMFPic()
    End Sub




    Private Sub TextEdit12_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit12.EditValueChanged
        Call DrawWMFPic()
    End Sub


    ''' <summary>
    ''' calType 1 allows table output through ShowOut when mdlPublic.gblnTable is set; any other
    ''' calType always goes to WriteBook.
    ''' </summary>
    Public Overrides Sub Calc(ByVal calType As Integer)
        Dim boolOK As Boolean
        Dim result As String = ""
        Dim AppStr As String = ""
        Dim ProInfo As String = ""
        AppStr = ""
        result = ""
        ' A failed CheckData ends Calc here, before anything is saved or the engine is run.
        boolOK = CheckData()
        If boolOK = False Then
            Exit Sub
        End If
        ' This rule is checked only when the first item of ComboBoxEdit1 is selected. The fields
        ' are compared as text, so "600" and "600.0" count as different and the calculation is
        ' refused.
        If Me.ComboBoxEdit1.SelectedIndex = 0 Then
            If Me.TextEdit6.Text <> Me.TextEdit4.Text Then
                MsgBox("对拉螺栓断面跨度方向间距应等于外龙骨间距!", MsgBoxStyle.OkOnly, "提示")
                Me.TextEdit6.Focus()
                Exit Sub
            End If
        End If

        Data.UpdateData(True, Me)
        ' If saving fails, Calc stops and the engine is not started, so no result file is
        ' produced.
        boolOK = SaveDataToFile()
        If boolOK = False Then
            Exit Sub
        End If
        ' A result left over from an earlier run is removed, so the check after the engine runs
        ' cannot pick up stale output.
        If Dir$(mdlPublic.getCFGPath() & "CAL_XXXX.DAT") <> "" Then
            Kill(mdlPublic.getCFGPath() & "CAL_XXXX.DAT")
        End If
        result = app.path & "\JS.exe 22"
        ' Shell waits for the engine to exit, so CAL_XXXX.DAT is written before the check. If
        ' the file is not there by then, no result is shown and no message appears.
        Call Shell(result, AppWinStyle.MinimizedFocus, True)
        Threading.Thread.Sleep(500)

        If Dir$(mdlPublic.getCFGPath() & "CAL_XXXX.DAT") <> "" Then
            ' With calType 1 and gblnTable True, the output is a table built from GetProInfo with
            ' code "10034". Every other combination writes the book using the bmp folder and 13.
            If calType = 1 Then
                If mdlPublic.gblnTable = True Then
                    ProInfo = GetProInfo()
                    Call ShowOut(ProInfo, "10034", AppStr)
                Else
                    Call mdlPublic.gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 13, Me, "")
                End If
            Else
                Call mdlPublic.gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 13, Me, "")
            End If

            Kill(mdlPublic.getCFGPath() & "CAL_TWall.DAT")
            ' From here on, each intermediate data and picture file is deleted only if Dir$ finds
            ' it, so a file the engine did not produce is skipped.
            If Dir$(mdlPublic.getCFGPath() & "CAL_XXX1.DAT") <> "" Then
                Kill(mdlPublic.getCFGPath() & "CAL_XXX1.DAT")
            End If
            If Dir$(mdlPublic.getCFGPath() & "CAL_XXX1.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "CAL_XXX1.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "CAL_XXX2.DAT") <> "" Then
                Kill(mdlPublic.getCFGPath() & "CAL_XXX2.DAT")
            End If
            If Dir$(mdlPublic.getCFGPath() & "CAL_XXX2.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "CAL_XXX2.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "CAL_XXX3.DAT") <> "" Then
                Kill(mdlPublic.getCFGPath() & "CAL_XXX3.DAT")
            End If
            If Dir$(mdlPublic.getCFGPath() & "CAL_XXX3.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "CAL_XXX3.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "CA_CBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "CA_CBEAM.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "CA_LBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "CA_LBEAM.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "MM_CBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "MM_CBEAM.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "MM_LBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "MM_LBEAM.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "QQ_CBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "QQ_CBEAM.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "QQ_LBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "QQ_LBEAM.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "VV_CBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "VV_CBEAM.WMF")
            End If
            If Dir$(mdlPublic.getCFGPath() & "VV_LBEAM.WMF") <> "" Then
                Kill(mdlPublic.getCFGPath() & "VV_LBEAM.WMF")
            End If
            ' The result file is deleted last, after the output has been written from it, leaving
            ' the folder ready for the next Calc.
            Kill(mdlPublic.getCFGPath() & "CAL_XXXX.DAT")
        End If
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        Call frmMatterSelect.ShowMe()
    End Sub

    Private Sub TextEdit15_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit15.EditValueChanged
        Call DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit14.EditValueChanged
        Call DrawWMFPic()
    End Sub

    Private Sub TextEdit13_EditValueChanged(sender As Object, e As EventArgs) Handles TextEdit13.EditValueChanged
        Call DrawWMFPic()
    End Sub
End Class
