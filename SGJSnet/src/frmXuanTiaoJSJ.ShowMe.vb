' Configures the cantilever scaffold calculation form for one of four modes and keeps its input
' editors enabled or disabled to match the user's current choices. ShowMe picks the mode by
' setting the visible frame, window title, glngSign, mblnShangHai and y_GuiFan. It then loads
' pictures, resets a combo and shows the form as an MDI child. setControl and setControl2 only
' derive Enabled states from the current check boxes and combo selections, so calling them
' repeatedly gives the same result for the same selections.
Imports DevExpress.XtraEditors.Controls
Imports TxStaff
Imports DevExpress.XtraEditors
Imports SoftDog
Partial Public Class frmXuanTiaoJSJ
    Inherits BaseForm

    Public WithEvents Txt_Coff As DevExpress.XtraEditors.TextEdit
    Public WithEvents Spin_Num As DevExpress.XtraEditors.SpinEdit
    Public WithEvents Combo_SetType As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Combo_TubeType As DevExpress.XtraEditors.ComboBoxEdit
    Public WithEvents Txt_High As DevExpress.XtraEditors.TextEdit
    Public WithEvents Combo_WithWallType As DevExpress.XtraEditors.ComboBoxEdit

    ''' <summary>
    ''' Modes 1 and 3 show Frame5 and set glngSign to 19, with titles about poles acting on the main
    ''' cantilever beam. Modes 2 and 4 show Frame7 and set 20, with titles about poles on a
    ''' secondary beam. Modes 3 and 4 are the Shanghai variants: they reveal the two tab pages and
    ''' Label23, set y_GuiFan to 2 and hide the Label51/ComboBoxEdit15/Label52/TextEdit41 group. Any
    ''' other value matches no branch and leaves both frames hidden.
    ''' </summary>
    Public Function ShowMe(Optional ByVal lngSign As Long = 1) As Boolean

        Frame5.Visible = False
        Frame7.Visible = False
        ' Frame5 is moved onto Frame7's position so whichever frame the mode shows occupies the
        ' same spot.
        Frame5.Left = Frame7.Left
        Frame5.Top = Frame7.Top
        ' This is reset before the branches because only the Shanghai modes raise it to 2, so a
        ' later non-Shanghai call does not keep the old value.
        y_GuiFan = 0
        If lngSign = 1 Then
            Frame5.Visible = True
            glngSign = 19
            Me.Text = "悬挑脚手架计算[立杆作用在悬挑主梁]"
            mblnShangHai = False
            XtraTabPage1.PageVisible = False
            XtraTabPage7.PageVisible = False
            Label23.Visible = False
            Label51.Visible = True
            ComboBoxEdit15.Visible = True
            Label52.Visible = True
            TextEdit41.Visible = True
        ElseIf lngSign = 2 Then
            Frame7.Visible = True
            glngSign = 20
            Me.Text = "悬挑脚手架计算[立杆作用在次梁]"
            mblnShangHai = False
            XtraTabPage1.PageVisible = False
            XtraTabPage7.PageVisible = False
            Label23.Visible = False
            Label51.Visible = True
            ComboBoxEdit15.Visible = True
            Label52.Visible = True
            TextEdit41.Visible = True
        ElseIf lngSign = 3 Then
            Frame5.Visible = True
            glngSign = 19
            Me.Text = "悬挑脚手架计算[立杆作用在悬挑主梁]-上海"
            mblnShangHai = True
            XtraTabPage1.PageVisible = True
            XtraTabPage7.PageVisible = True
            Label23.Visible = True
            y_GuiFan = 2
            Label51.Visible = False
            ComboBoxEdit15.Visible = False
            Label52.Visible = False
            TextEdit41.Visible = False

        ElseIf lngSign = 4 Then
            Frame7.Visible = True
            glngSign = 20
            Me.Text = "悬挑脚手架计算[立杆作用在次梁]-上海"
            mblnShangHai = True
            XtraTabPage1.PageVisible = True
            XtraTabPage7.PageVisible = True
            Label23.Visible = True
            y_GuiFan = 2
            Label51.Visible = False
            ComboBoxEdit15.Visible = False
            Label52.Visible = False
            TextEdit41.Visible = False
        End If
        ' m_glngSign is copied after the branches, so with an out-of-range lngSign it takes
        ' whatever glngSign already held.
        m_glngSign = CInt(glngSign)
        LoadPic()
        LComboBoxEdit12.SelectedIndex = 0
        Me.MdiParent = frmM
        Me.Show()
    End Function

    ''' <summary>
    ''' Label21, TextEdit9, Label22 and SpinEdit1 form a shared group that stays enabled while at
    ''' least one of CheckEdit1 or CheckEdit2 is checked.
    ''' </summary>
    Private Sub setControl()

        ' The shared group is enabled first so that checking either box brings it back, and only
        ' the final test turns it off.
        Label21.Enabled = True
        TextEdit9.Enabled = True
        Label22.Enabled = True
        SpinEdit1.Enabled = True
        If Me.CheckEdit1.Checked = False Then
            Me.Label19.Enabled = False
            Me.TextEdit10.Enabled = False
            Me.PopupContainerEdit1.Enabled = False
            Me.ComboBoxEdit11.Enabled = False
        Else
            Me.Label19.Enabled = True
            Me.TextEdit10.Enabled = True
            Me.PopupContainerEdit1.Enabled = True
            Me.ComboBoxEdit11.Enabled = True
        End If

        If Me.CheckEdit2.Checked = False Then
            Me.Label20.Enabled = False
            Me.TextEdit11.Enabled = False
            Me.PopupContainerEdit2.Enabled = False
            Me.ComboBoxEdit12.Enabled = False

        Else
            Me.Label20.Enabled = True
            Me.TextEdit11.Enabled = True
            Me.PopupContainerEdit2.Enabled = True
            Me.ComboBoxEdit12.Enabled = True

        End If

        ' For example, with CheckEdit1 checked and CheckEdit2 unchecked, the first group and the
        ' shared group are enabled and the second group is disabled.
        If CheckEdit1.Checked = False And CheckEdit2.Checked = False Then
            Label21.Enabled = False
            TextEdit9.Enabled = False
            Label22.Enabled = False
            SpinEdit1.Enabled = False
        End If
    End Sub

    Private Sub setControl2()
        '杆箍类型
        If ComboBoxEdit6.SelectedIndex = 0 Then
            Label9.Enabled = True
            ComboBoxEdit9.Enabled = True
            ComboBoxEdit10.Enabled = True
            ' ComboBoxEdit9 makes TextEdit7 (with Label15 and Label16) and TextEdit44 mutually
            ' exclusive: index 0 enables TextEdit7, and any other index enables TextEdit44.
            If ComboBoxEdit9.SelectedIndex = 0 Then
                Label15.Enabled = True
                Label16.Enabled = True
                TextEdit7.Enabled = True
                TextEdit44.Enabled = False
            Else
                Label15.Enabled = False
                Label16.Enabled = False
                TextEdit7.Enabled = False
                TextEdit44.Enabled = True
            End If
            TextEdit2.Enabled = True
            TextEdit5.Enabled = True
            TextEdit6.Enabled = True
            TextEdit42.Enabled = True
            TextEdit43.Enabled = True
        ElseIf ComboBoxEdit6.SelectedIndex = 1 Then '钢板
            Label9.Enabled = False
            ComboBoxEdit9.Enabled = False
            Label15.Enabled = False
            Label16.Enabled = False
            TextEdit7.Enabled = False
            TextEdit44.Enabled = False
            ComboBoxEdit10.Enabled = False
            TextEdit2.Enabled = False
            TextEdit5.Enabled = False
            TextEdit6.Enabled = False
            TextEdit42.Enabled = False
            TextEdit43.Enabled = False
        Else
            Label9.Enabled = False
            ComboBoxEdit9.Enabled = False
            Label15.Enabled = False
            Label16.Enabled = False
            TextEdit7.Enabled = False
            TextEdit44.Enabled = False
            ComboBoxEdit10.Enabled = False
            TextEdit2.Enabled = False
            TextEdit5.Enabled = False
            TextEdit6.Enabled = False
            TextEdit42.Enabled = False
            TextEdit43.Enabled = False
        End If
    End Sub

End Class
