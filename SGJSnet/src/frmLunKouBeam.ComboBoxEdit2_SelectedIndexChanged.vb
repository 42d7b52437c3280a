' Keeps the beam support layout choice and the spacing settings in step. Changing the layout combo
' relabels the spacing fields, swaps the diagram and resets the spacing mode to automatic inside
' mstrParam. The spacing button rebuilds mstrParam from the current fields and opens
' frmSuportDisAdjust. It then copies gstrReturnVal and gstrReturnVal1 back into the fields,
' mstrParam and mstrDis.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class frmLunKouBeam
    Inherits BaseForm

    Public WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit

    Private Sub ComboBoxEdit2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxEdit2.SelectedIndexChanged
        Dim mstrImage As String
        Dim nIndex As Integer
        Dim oldImage As Image

        mstrImage = app.path
        ' Adds the bmp folder with one separator, whether or not app.path ends in a backslash.
        If Microsoft.VisualBasic.Right(mstrImage, 1) = "\" Then
            mstrImage = mstrImage & "bmp\"
        Else
            mstrImage = mstrImage & "\bmp\"
        End If

        nIndex = ComboBoxEdit2.SelectedIndex
        PopupContainerEdit5.Enabled = True

        Select Case nIndex
            Case 0
                Label63.Text = "梁底支撑龙骨间距(m)"
                Label50.Text = "梁底支撑龙骨长度(m)"
                oldImage = PictureEdit1.Image
                PictureEdit1.Image = Image.FromFile(mstrImage + "WK-Beam-1.bmp")
                ' The old image is disposed only after the new one is assigned, so the control
                ' never holds a disposed image.
                If oldImage IsNot Nothing Then oldImage.Dispose()
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
            Case 1
                Label63.Text = "梁底支撑顶托梁间距(m)"
                Label50.Text = "梁底支撑托梁长度(m)"
                oldImage = PictureEdit1.Image
                PictureEdit1.Image = Image.FromFile(mstrImage + "WK-Beam-2.bmp")
                If oldImage IsNot Nothing Then oldImage.Dispose()
                ButtonEdit7.Text = "软件自动调整"
                mstrParam = Replace(mstrParam, "手工设置间距", "软件自动调整")
                ButtonEdit4.Text = ButtonEdit3.Text
        End Select
    End Sub

    Private Sub ButtonEdit7_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ButtonEdit7.ButtonClick
        Dim nIndex As Integer

        ' Adding 7 makes nIndex 6 only when nothing is selected (index -1), which gives flag 1.
        ' Index 0 gives 7 and flag 0.
        nIndex = ComboBoxEdit2.SelectedIndex + 7

        If nIndex = 6 Then
            mstrParam = ButtonEdit7.Text + "," + SpinEdit3.Text + "," + TextEdit14.Text + ",1"
        Else
            mstrParam = ButtonEdit7.Text + "," + SpinEdit3.Text + "," + TextEdit14.Text + ",0"
        End If
        UpdateData(True, Me)

        ' The TextEdit14 value is scaled by 1000, so 1.2 becomes 1200.
        frmSuportDisAdjust.ShowMe(c2dbl(TextEdit14.Text) * 1000#, mstrDis, mstrParam, True, 0)
        If gstrReturnVal <> "" Then
            Me.ButtonEdit7.Text = GetSubStr(gstrReturnVal, 1, ",")
            ' The spacing is copied back only when manual spacing was chosen.
            If GetSubStr(gstrReturnVal, 1, ",") <> "软件自动调整" Then
                Me.SpinEdit3.Text = GetSubStr(gstrReturnVal, 2, ",")
            End If

            mstrParam = gstrReturnVal
            mstrDis = gstrReturnVal1
        End If
    End Sub

End Class
