' Keeps the form's preview picture in step with its inputs and handles a few field rules.
' DrawWMFPic either loads one of two fixed bitmaps from the bmp subfolder when ComboBoxEdit2 is at
' index 2 or 3, or packs the current field values into a semicolon-separated string. In the second
' case it passes that string and the application folder to MdiMain.DRAWOUT, then shows
' yCAL_BEAM_H.WMF from that folder if the file exists. The value-changed handlers of most edits
' call DrawWMFPic, so the picture is rebuilt after each change. The other handlers keep mstrParam
' in step with SpinEdit3, check TextEdit36, set TextEdit24 from ComboBoxEdit7, and enable or
' disable TextEdit18 and TextEdit19.
Partial Public Class frmPanKouBeam2021
    Inherits BaseForm

    Private Sub DrawWMFPic()
        ' Any failure, such as a missing bitmap or an unreadable picture file, is skipped
        ' silently, and the previously shown image stays.
        On Error Resume Next
        Dim lngOld As Long, strPicName As String
        Dim d$

        If ComboBoxEdit2.SelectedIndex = 2 Or ComboBoxEdit2.SelectedIndex = 3 Then
            d$ = App.Path()
            ' Normalises the folder so it always ends in one separator: "C:\App" and "C:\App\"
            ' both become "C:\App\bmp\".
            If Strings.Right(d$, 1) = "\" Then
                d$ = d$ & "bmp\"
            Else
                d$ = d$ & "\bmp\"
            End If

            Dim oldBmp As Image = Me.PictureEdit1.Image
            If ComboBoxEdit2.SelectedIndex = 2 Then
                Me.PictureEdit1.Image = Image.FromFile((d$ & "pk_bmp.bmp"))
            End If
            If ComboBoxEdit2.SelectedIndex = 3 Then
                Me.PictureEdit1.Image = Image.FromFile((d$ & "pk2_bmp.bmp"))
            End If
            ' The old image is released only after the new one is assigned, and only if it is a
            ' different object, so the picture box never holds a disposed image.
            If oldBmp IsNot Nothing AndAlso oldBmp IsNot Me.PictureEdit1.Image Then oldBmp.Dispose()
            Exit Sub
        End If

        lngOld = 0
        d$ = App.Path()
        If Strings.Right(d$, 1) <> "\" Then
            d$ = d$ & "\"
        End If

        ' The fields are positional, so their order must match what DRAWOUT expects. Adding or
        ' removing a field shifts every later one.
        strPicName = ButtonEdit3.Text
        strPicName = strPicName & ";" & TextEdit23.Text
        strPicName = strPicName & ";" & ButtonEdit4.Text
        ' The addition binds before the concatenation, so index 0 sends 7 and index 1 sends 8.
        strPicName = strPicName & ";" & ComboBoxEdit2.SelectedIndex + 7
        strPicName = strPicName & ";" & ButtonEdit5.Text
        strPicName = strPicName & ";" & TextEdit9.Text

        strPicName = strPicName & ";" & Me.TextEdit14.Text
        strPicName = strPicName & ";" & Me.TextEdit15.Text
        strPicName = strPicName & ";" & "60"
        strPicName = strPicName & ";" & "80"  '框架梁
        strPicName = strPicName & ";" & SpinEdit3.Text  '间距l
        strPicName = strPicName & ";" & SpinEdit4.Text    '立杆数+横向间距 横向立杆排数

        If ButtonEdit7.Text = "软件自动调整" Then
            strPicName = strPicName & ";" & 1
        Else
            strPicName = strPicName & ";" & 1
        End If
        strPicName = strPicName & ";" & mstrDis
        '龙门架类型
        '梁顶数
        strPicName = strPicName & ";" & FrmTopMatterSel1.RadioGroup1.SelectedIndex
        '横梁数
        strPicName = strPicName & ";" & FrmSecondMatterSel1.RadioGroup1.SelectedIndex

        Call MdiMain.DRAWOUT(5, strPicName, d$)
        ' Dir$ returns an empty string when the file is absent. In that case the current picture
        ' is left unchanged.
        If Dir$(d$ & "yCAL_BEAM_H.WMF") <> "" Then
            Dim oldImage As Image = Me.PictureEdit1.Image
            ' Reading the bytes into memory first means the image does not keep the file on disk
            ' open, so the next DRAWOUT call can replace it.
            Me.PictureEdit1.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(d$ & "yCAL_BEAM_H.WMF")))
            If oldImage IsNot Nothing AndAlso oldImage IsNot Me.PictureEdit1.Image Then oldImage.Dispose()
        End If
    End Sub

    Private Sub SpinEdit3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpinEdit3.Leave
        ' The manual-spacing marker is switched back to automatic only when the spin value no
        ' longer matches the comma-separated field 2 of mstrParam.
        If GetSubStr(mstrParam, 2, ",") <> Me.SpinEdit3.Text Then
            ButtonEdit7.Text = "软件自动调整"
            mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
        End If
    End Sub

    Private Sub TextEdit23_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit23.Leave
    End Sub


    ''' <summary>
    ''' Each of these value-changed handlers redraws the whole preview, so every edit goes through
    ''' DrawWMFPic.
    ''' </summary>
    Private Sub ButtonEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit23_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit23.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub ButtonEdit5_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit9_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit9.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit14_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit14.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub TextEdit15_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextEdit15.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit3_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit3.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SpinEdit4_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpinEdit4.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit7_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit7.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub PopupContainerEdit5_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupContainerEdit5.EditValueChanged
        DrawWMFPic()
    End Sub

    Private Sub SimpleButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleButton2.Click
        Call gclsOutPut.WriteBook(App.Path() & "\bmp\", App.Path() & "\", 808, Me, "")
    End Sub

    Private Sub BtnStructCoff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStructCoff.Click
        frmStructSafeCoff.ShowMe(1)
    End Sub

    Private Sub TextEdit36_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextEdit36.Leave
        ' Val returns 0 for blank or non-numeric text, so such input also shows the message, and
        ' focus is sent back to the field.
        If Val(TextEdit36.Text) < 1 Then
            MsgBox("承载力设计值调整系数，根据脚手架重复使用情况取值，不小于1.0")
            TextEdit36.Focus()
        End If
    End Sub

    Private Sub ComboBoxEdit7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit7.SelectedIndexChanged

        ' Index 0 fills 48.3, and any other selection, including none, fills 60.3.
        If ComboBoxEdit7.SelectedIndex = 0 Then
            TextEdit24.Text = "48.3"
        Else
            TextEdit24.Text = "60.3"
        End If
    End Sub

    Private Sub ComboBoxEdit6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit6.SelectedIndexChanged
        ' Both fields are disabled only for index 0. Every other index enables them.
        If ComboBoxEdit6.SelectedIndex = 0 Then
            TextEdit18.Enabled = False
            TextEdit19.Enabled = False
        Else
            TextEdit18.Enabled = True
            TextEdit19.Enabled = True
        End If
    End Sub

End Class
