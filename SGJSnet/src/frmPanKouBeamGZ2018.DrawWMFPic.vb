' Keeps a beam support preview picture in step with the form's inputs. Nearly every edit handler
' calls DrawWMFPic, which joins control values into a semicolon-separated string, has
' MdiMain.DRAWOUT write a metafile into the application folder and loads that file into
' PictureEdit1. ButtonEdit7's button opens a spacing dialog whose results come back through the
' shared gstrReturnVal and gstrReturnVal1 globals and are kept in mstrParam and mstrDis, which
' later draws read. The Leave handlers switch the mode text back to "软件自动调整" when the count or
' length changes.
Imports DevExpress.Utils


Partial Public Class frmPanKouBeamGZ2018
    Inherits BaseForm

    Private Sub ButtonEdit7_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim index As Integer
        index = ComboBoxEdit2.SelectedIndex
        ' The index is SelectedIndex plus 7, so it equals 6 only when nothing is selected (-1),
        ' which sets the trailing flag to 1. Any selection, such as 0 giving 7, sets it to 0.
        index += 7
        If index = 6 Then
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",1"
        Else
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",0"
        End If

        Data.UpdateData(True, Me)
        ' The dialog gets the selection index back by subtracting 7. TextEdit14 is scaled by 1000,
        ' so 0.9 becomes 900.
        frmSuportDisAdjustNew.ShowMe2(index - 7, c2dbl(TextEdit23.Text), SpinEdit3.Text, c2dbl(TextEdit14.Text) * 1000, _
                                      mstrDis, mstrParam, True)
        ' An empty return leaves every field unchanged. Otherwise field 1 is the mode text, and
        ' field 2, the count, is copied only when the mode is not automatic.
        If gstrReturnVal <> "" Then
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If
            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If
        ' Both globals are cleared so a later dialog or caller does not pick up these values.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub
    Private Sub DrawWMFPic()
        ' Any failure, such as a missing file or a failed render, is skipped silently and leaves
        ' the previous picture in place.
        On Error Resume Next
        Dim lngret As Long
        Dim strParam As String
        Dim intCount As Integer
        Dim curpath As String
        Dim strTemp As String
        lngret = 0


        ' Selection 2 shows a fixed bitmap instead of a rendered drawing. The folder separator
        ' follows the form of app.path.
        If ComboBoxEdit2.SelectedIndex = 2 Then
            curpath = app.path
            If Microsoft.VisualBasic.Right(curpath, 1) = "\" Then
                curpath = curpath + "bmp\"
            Else
                curpath = curpath + "/bmp/"
            End If

            Dim oldBmp As System.Drawing.Image = PictureEdit1.Image
            PictureEdit1.Image = System.Drawing.Image.FromFile(curpath & "pk_bmp.bmp")
            ' The old image is disposed only after the replacement is assigned, and only when it
            ' is a different object.
            If oldBmp IsNot Nothing AndAlso oldBmp IsNot PictureEdit1.Image Then oldBmp.Dispose()
            Exit Sub
        End If

        curpath = app.path
        If Microsoft.VisualBasic.Right(curpath, 1) <> "\" Then
            curpath = curpath & "\"
        End If


        ' DRAWOUT reads these values by position, so the order of the appends must stay as it is.
        strParam = ButtonEdit3.Text
        strParam = strParam & ";" & TextEdit23.Text
        strParam = strParam & ";" & ButtonEdit4.Text
        intCount = ComboBoxEdit2.SelectedIndex + 7
        ' With no selection the count would be 6, so it is raised to the minimum of 7.
        If intCount < 7 Then
            intCount = 7
        End If

        strParam = strParam & ";" & intCount
        strParam = strParam & ";" & ButtonEdit5.Text
        strParam = strParam & ";" & TextEdit9.Text
        strParam = strParam & ";" & TextEdit14.Text
        strParam = strParam & ";" & TextEdit15.Text
        strParam = strParam & ";" & "60"
        strParam = strParam & ";" & "80"
        strParam = strParam & ";" & SpinEdit3.Text
        strParam = strParam & ";" & SpinEdit4.Text
        If (ButtonEdit7.Text = "软件自动调整") Then
            ' Automatic mode sends 0 and any other mode sends 1. This is the reverse of the
            ' meaning of the trailing flag in mstrParam.
            strParam = strParam & ";" & "0"
        Else
            strParam = strParam & ";" & "1"
        End If
        strParam = strParam & ";" & mstrDis

        strParam = strParam & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
        strParam = strParam & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex

        strParam = strParam & ";" & "0"
        strTemp = curpath
        MdiMain.DRAWOUT(7, strParam, strTemp)
        If Dir(curpath & "yCAL_BEAM_H.WMF") <> "" Then
            Dim oldImage As System.Drawing.Image = PictureEdit1.Image
            ' The file is read into memory before decoding, so the Image does not hold the file
            ' locked and the next render can overwrite it.
            PictureEdit1.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(curpath & "yCAL_BEAM_H.WMF")))
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureEdit1.Image Then oldImage.Dispose()
        End If


    End Sub

    Private Sub SpinEdit3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.Leave
        ' Field 2 of mstrParam holds the count the spacing was set for. A different count makes
        ' the manual spacing invalid, so both the text and mstrParam switch to automatic mode.
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            If ButtonEdit7.Text = "手工设置间距" Then
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            End If
        End If
    End Sub

    Private Sub TextEdit23_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit23.Leave
        Dim dblDefault As Double
        ' Any difference from the stored default length forces automatic mode, whatever mode is
        ' current.
        dblDefault = c2dbl(getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))

        If dblDefault <> c2dbl(TextEdit23.Text) Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub

    Private Sub ButtonEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit3.EditValueChanged
        ' Each of these value-change handlers redraws the preview so it matches the current
        ' inputs.
        DrawWMFPic()
    End Sub

    Private Sub TextEdit23_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()

    End Sub

    Private Sub ButtonEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub


    Private Sub SpinEdit3_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
        ' The redraw runs first. A count of 1 then disables the spacing button, since a single
        ' member has no spacing to adjust.
        If CInt(SpinEdit3.Text) = 1 Then
            ButtonEdit7.Enabled = False
        Else
            ButtonEdit7.Enabled = True
        End If

    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()

    End Sub



    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        ' The export uses the same bmp folder that DrawWMFPic uses for the fixed bitmap.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub
End Class
