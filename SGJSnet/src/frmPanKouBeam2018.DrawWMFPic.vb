' Handles the beam-support settings on this form: which support type is chosen, the spacing mode,
' and a preview picture of the layout. For support types 0 and 1, DrawWMFPic joins the input
' fields into a semicolon-separated string and passes it to MdiMain.DRAWOUT, then loads
' yCAL_BEAM_H.WMF from the program folder if it exists; types 2 and 3 show fixed bitmaps instead.
' Most field-change handlers call DrawWMFPic, so the preview follows each edit. The spacing mode
' is kept twice, in ButtonEdit7.Text and as the first comma field of mstrParam, and the handlers
' change both together.
Partial Public Class frmPanKouBeam2018
    Inherits SGJSnet.BaseForm

    ''' <summary>
    ''' Index 0 and 1 allow spacing adjustment through ButtonEdit7 and reset the mode to automatic.
    ''' Index 2 and 3 disable it and enable ComboBoxEdit3, TextEdit30 and TextEdit34 instead. Index
    ''' 1 and the Else case use the top-support labels and enable SpinEdit4.
    ''' </summary>
    Private Sub ComboBoxEdit2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim mypath As String
        Dim indtemp As Integer
        mypath = app.path
        If Strings.Right(mypath, 1) = "\" Then mypath = mypath & "bmp\" Else mypath = mypath & "\bmp\"
        indtemp = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True
        Select Case indtemp
            Case 0
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True
                Label50.Text = "梁底支撑龙骨长度(m)"
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = False
                PopupContainerEdit6.Enabled = False
                ButtonEdit7.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                ' Changes mstrParam along with ButtonEdit7.Text so the mode stored in the
                ' parameter string matches the button text.
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                ComboBoxEdit3.Enabled = False
                TextEdit30.Enabled = False
                TextEdit34.Enabled = False
            Case 1
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ButtonEdit4.Enabled = False
                Label50.Text = "梁底支撑托梁长度(m)"
                SpinEdit3.Enabled = True
                SpinEdit4.Enabled = True
                PopupContainerEdit6.Enabled = True
                ButtonEdit7.Enabled = True
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                ComboBoxEdit3.Enabled = False
                TextEdit30.Enabled = False
                TextEdit34.Enabled = False
            Case 2
                Label63.Text = "梁底支撑龙骨间距(m)"
                ButtonEdit4.Enabled = True
                Label50.Text = "梁底支撑龙骨长度(m)"
                SpinEdit3.Enabled = False
                SpinEdit4.Enabled = False
                PopupContainerEdit6.Enabled = False
                ButtonEdit7.Enabled = False
                ComboBoxEdit3.Enabled = True
                TextEdit30.Enabled = True
                TextEdit34.Enabled = True
            ' Covers index 3, and also -1 when nothing is selected.
            Case Else
                Label63.Text = "梁底支撑顶托梁间距(m)"
                ButtonEdit4.Enabled = False
                Label50.Text = "梁底支撑托梁长度(m)"
                SpinEdit3.Enabled = False
                SpinEdit4.Enabled = True
                PopupContainerEdit6.Enabled = True
                ButtonEdit7.Enabled = False
                ComboBoxEdit3.Enabled = True
                TextEdit30.Enabled = True
                TextEdit34.Enabled = True
        End Select
        ' Redraws first, then refreshes, so the new image is painted at once.
        DrawWMFPic()
        PictureEdit1.Refresh()
    End Sub
    Private Sub ButtonEdit7_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim jiebenbh As Integer
        jiebenbh = ComboBoxEdit2.SelectedIndex
        ' Uses the same index+7 code that DrawWMFPic sends. Items 0 to 3 give 7 to 10 and a
        ' trailing 0. Only SelectedIndex -1 gives 6 and the trailing 1.
        jiebenbh = jiebenbh + 7
        If jiebenbh = 6 Then
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",1"
        Else
            mstrParam = ButtonEdit7.Text & "," & SpinEdit3.Text & "," & TextEdit14.Text & ",0"
        End If
        UpdateData(True, Me)
        ' TextEdit14 is scaled by 1000, so 0.9 is passed as 900. The dialog returns its results
        ' through gstrReturnVal and gstrReturnVal1.
        frmSuportDisAdjust.ShowMe(c2dbl(TextEdit14.Text) * 1000, mstrDis, mstrParam, True, 0)
        If gstrReturnVal <> "" Then
            ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            ' The spacing in the second returned field is copied into SpinEdit3 only when the
            ' returned mode is not automatic.
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If
        ' Clears the shared return globals so a later dialog call cannot pick up these values.
        gstrReturnVal = ""
        gstrReturnVal1 = ""
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton3_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton3.Click
        ShowWord("2066")
    End Sub

    Private Sub DrawWMFPic()
        ' A failing statement is skipped. If a bitmap cannot be loaded, the assignment does not
        ' run, the old image stays shown, and it is not disposed.
        On Error Resume Next
        Dim str As String = ""
        Dim mypath As String = ""
        Dim productID As Long

        ' Types 2 and 3 use ready-made bitmaps, so no parameter string is built and DRAWOUT is not
        ' called.
        If ComboBoxEdit2.SelectedIndex = 2 Or ComboBoxEdit2.SelectedIndex = 3 Then
            mypath = app.path
            If Strings.Right(mypath, 1) = "\" Then mypath = mypath & "bmp\" Else mypath = mypath & "\bmp\"
            Dim oldBmp As Image = PictureEdit1.Image
            If ComboBoxEdit2.SelectedIndex = 2 Then PictureEdit1.Image = Image.FromFile(mypath & "pk_bmp.bmp")
            If ComboBoxEdit2.SelectedIndex = 3 Then PictureEdit1.Image = Image.FromFile(mypath & "pk2_bmp.bmp")
            ' Disposes the replaced image only when it really changed, never the one now
            ' displayed.
            If oldBmp IsNot Nothing AndAlso oldBmp IsNot PictureEdit1.Image Then oldBmp.Dispose()
            Exit Sub
        End If

        productID = 0
        mypath = app.path
        If Strings.Right(mypath, 1) <> "\" Then mypath = mypath & "\"
        str = ButtonEdit3.Text
        str = str & ";" & TextEdit23.Text
        str = str & ";" & ButtonEdit4.Text
        ' Sends the support type as index+7, the same code ButtonEdit7_ButtonClick uses.
        str = str & ";" & (ComboBoxEdit2.SelectedIndex + 7)
        str = str & ";" & ButtonEdit5.Text
        str = str & ";" & TextEdit9.Text
        str = str & ";" & TextEdit14.Text
        str = str & ";" & TextEdit15.Text
        str = str & ";" & 60
        str = str & ";" & 80
        str = str & ";" & SpinEdit3.Text
        str = str & ";" & SpinEdit4.Text
        ' The mode is sent as a flag: 0 for automatic, 1 for manual.
        If ButtonEdit7.Text = "软件自动调整" Then str = str & ";" & 0 Else str = str & ";" & 1
        str = str & ";" & mstrDis
        str = str & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
        str = str & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex
        ' The parentheses pass mypath as an expression, so a ByRef parameter cannot change the
        ' local path.
        MdiMain.DRAWOUT(5, str, (mypath))


        ' The image is read through a byte array into a MemoryStream, so the WMF file is not kept
        ' locked and can be rewritten on the next redraw.
        If Dir(mypath & "yCAL_BEAM_H.WMF") <> "" Then
            Dim oldImage As Image = PictureEdit1.Image
            PictureEdit1.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(mypath & "yCAL_BEAM_H.WMF")))
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureEdit1.Image Then oldImage.Dispose()
        End If

    End Sub

    Private Sub SpinEdit3_Leave(sender As System.Object, e As System.EventArgs) Handles SpinEdit3.Leave
        ' If SpinEdit3 no longer matches the spacing stored in mstrParam, a manual setting is
        ' switched back to automatic. For example, with mstrParam "手工设置间距,0.9,…" and SpinEdit3 at
        ' 1.2, the mode becomes automatic.
        If GetSubStr(mstrParam, 2, ",") <> SpinEdit3.Text Then
            If ButtonEdit7.Text = "手工设置间距" Then
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            End If
        End If
    End Sub

    Private Sub TextEdit23_Leave(sender As System.Object, e As System.EventArgs) Handles TextEdit23.Leave
        Dim old_d As Double
        ' Reads the stored length setting to compare it with the current entry. Any change resets
        ' the mode to automatic.
        old_d = c2dbl(getdata(FindValue("盘扣式梁底支撑龙骨长度", "")))
        ' The comparison is with the field being left.
        If old_d <> c2dbl(TextEdit23.Text) Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub

    ''' <summary>
    ''' These EditValueChanged handlers each redraw the preview when their field changes.
    ''' </summary>
    Private Sub ButtonEdit3_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ButtonEdit3.EditValueChanged
        DrawWMFPic()
    End Sub
    Private Sub TextEdit23_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub
    Private Sub ButtonEdit4_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit5_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles ButtonEdit5.EditValueChanged
        DrawWMFPic()
    End Sub
    Private Sub TextEdit9_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub
    Private Sub SpinEdit3_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
    End Sub
    Private Sub SpinEdit4_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub
    ''' <summary>
    ''' Redraws the preview although this editor's value is not part of the string DrawWMFPic
    ''' builds.
    ''' </summary>
    Private Sub PopupContainerEdit7_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub
    Private Sub PopupContainerEdit5_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton2_Click(sender As System.Object, e As System.EventArgs) Handles SimpleButton2.Click
        ' Writes the output document, using the bmp folder and the program folder as its two path
        ' arguments.
        gclsOutPut.WriteBook(app.path & "\bmp\", app.path & "\", 808, Me, "")
    End Sub
    Private Sub BtnStructCoff_Click(sender As System.Object, e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(0)
    End Sub

End Class
